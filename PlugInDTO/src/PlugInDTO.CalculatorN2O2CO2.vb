' Defines XML-serializable data holders for gas calculator preferences. Each gas node (O2, CO2)
' stores a molecular weight, a viscosity coefficient and intercept, a ParamID and a DisplayName.
' It also owns three child objects: a set of thirteen balance-gas flags, an inspiratory setting
' and an expiratory setting, where each setting keeps its numbers in a Value object of thirteen
' doubles, BG1 to BG13. Scalar properties carry XmlAttribute and become attributes, while child
' objects have none and are written as nested elements, giving the tree gas, then Inspiratory or
' Expiratory, then Value. The Value and flag holders expose their slots by name through a
' reflection-based default indexer and a write-only SetPropertyValue. Every class offers Clone,
' and the parent Clone calls each child's Clone, so a whole tree is copied level by level.
Option Explicit On
Option Strict On

Imports System.Xml.Serialization

''' <summary>
''' Holds thirteen double slots, BG1 to BG13, all written as attributes of one element. Its members
''' and Clone have the same shape as the O2 inspiratory and expiratory value holders below.
''' </summary>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
<XmlType(AnonymousType:=True)> _
<System.ComponentModel.DesignerCategory("code")> _
Public Class PreferenceGasCalculatorCalculatorN2ExpiratoryValue
    ''' <summary>
    ''' Backing field for BG1. Like the other twelve, it starts at 0.0, so a slot absent from the
    ''' loaded XML reads back as zero rather than as missing.
    ''' </summary>
    Private BG1Field As Double
    Private BG2Field As Double
    Private BG3Field As Double
    Private BG4Field As Double
    Private BG5Field As Double
    Private BG6Field As Double
    Private BG7Field As Double
    Private BG8Field As Double
    Private BG9Field As Double
    Private BG10Field As Double
    Private BG11Field As Double
    Private BG12Field As Double
    Private BG13Field As Double

    ''' <summary>
    ''' Default indexed property, so obj("BG3") reads slot BG3. It walks the public properties
    ''' returned by GetProperties and compares each Name with PropName using the = operator. On the
    ''' first match it reads that property through reflection with an empty index list and converts
    ''' the boxed result to Double. If no name matches, the Get ends without a Return and yields the
    ''' Double default, so obj("BG99") gives 0.0, which looks the same as a stored zero.
    ''' </summary>
    <XmlAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim pi As System.Reflection.PropertyInfo
            Dim pn As String
            Dim pv As Double
            For Each pi In GetType(PreferenceGasCalculatorCalculatorN2ExpiratoryValue).GetProperties()
                ' Name is already a String, so ToString returns the declared property name, for
                ' example "BG3", which is what PropName is compared against.
                pn = pi.Name.ToString()
                If PropName = pn Then
                    ' GetProperties also lists GetPropertyValue and SetPropertyValue. Matching
                    ' either of those names would make GetValue read an indexed or write-only
                    ' property, which throws. Callers are therefore expected to pass only BG1 to
                    ' BG13.
                    pv = CType(pi.GetValue(Me, New Object() {}), Double)
                    ' Returns as soon as a match is found, so the remaining properties are not
                    ' examined.
                    Return pv
                End If
            Next
        End Get
    End Property
    ''' <summary>
    ''' Write-only companion to the indexer. obj.SetPropertyValue("BG5") = 2.5 stores 2.5 into BG5
    ''' through that property's setter. The loop does not stop after a match, but property names are
    ''' unique within a type, so at most one setter runs. An unknown name changes nothing and raises
    ''' no error.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim pi As System.Reflection.PropertyInfo
            Dim pn As String
            For Each pi In GetType(PreferenceGasCalculatorCalculatorN2ExpiratoryValue).GetProperties()
                pn = pi.Name.ToString()
                If PropName = pn Then
                    ' Writes through the BG property's Set accessor rather than the field, so a
                    ' write by name takes the same path as a direct property assignment.
                    pi.SetValue(Me, value, New Object() {})
                End If
            Next
        End Set
    End Property
    ''' <summary>
    ''' Serialized as attribute BG1. BG2 to BG13 follow the same pattern: each is a plain
    ''' pass-through to its backing field with no range or sign check.
    ''' </summary>
    <XmlAttribute()> _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Double)
            Me.BG1Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Double)
            Me.BG2Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Double)
            Me.BG3Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Double)
            Me.BG4Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Double)
            Me.BG5Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Double)
            Me.BG6Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Double)
            Me.BG7Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Double)
            Me.BG8Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Double)
            Me.BG9Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Double)
            Me.BG10Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Double)
            Me.BG11Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Double)
            Me.BG12Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Double)
            Me.BG13Field = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new instance and copies all thirteen slots one by one. Double is a value type, so
    ''' the copy shares nothing with the original, and later edits to either stay separate. A slot
    ''' added to the class must also be added here, or clones will carry 0.0 for it.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorN2ExpiratoryValue
        Dim pgCalculatorcalculatorN2ExpiratoryValue As New PreferenceGasCalculatorCalculatorN2ExpiratoryValue
        pgCalculatorcalculatorN2ExpiratoryValue.BG1 = BG1
        pgCalculatorcalculatorN2ExpiratoryValue.BG2 = BG2
        pgCalculatorcalculatorN2ExpiratoryValue.BG3 = BG3
        pgCalculatorcalculatorN2ExpiratoryValue.BG4 = BG4
        pgCalculatorcalculatorN2ExpiratoryValue.BG5 = BG5
        pgCalculatorcalculatorN2ExpiratoryValue.BG6 = BG6
        pgCalculatorcalculatorN2ExpiratoryValue.BG7 = BG7
        pgCalculatorcalculatorN2ExpiratoryValue.BG8 = BG8
        pgCalculatorcalculatorN2ExpiratoryValue.BG9 = BG9
        pgCalculatorcalculatorN2ExpiratoryValue.BG10 = BG10
        pgCalculatorcalculatorN2ExpiratoryValue.BG11 = BG11
        pgCalculatorcalculatorN2ExpiratoryValue.BG12 = BG12
        pgCalculatorcalculatorN2ExpiratoryValue.BG13 = BG13
        Return pgCalculatorcalculatorN2ExpiratoryValue
    End Function
End Class

''' <summary>
''' Describes one gas: molecular weight, viscosity coefficient and viscosity intercept as double
''' attributes, ParamID and DisplayName as string attributes. It also holds three child objects
''' (balance-gas flags, inspiratory setting, expiratory setting) that serialize as nested elements.
''' </summary>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
<XmlType(AnonymousType:=True)> _
<System.ComponentModel.DesignerCategory("code")> _
Public Class PreferenceGasCalculatorCalculatorO2
    ''' <summary>
    ''' Reference-typed children. A newly constructed instance leaves all three as Nothing until
    ''' they are assigned directly or filled by deserialization.
    ''' </summary>
    Private BalanceGasField As PreferenceGasCalculatorCalculatorO2BalanceGas
    Private InspiratoryField As PreferenceGasCalculatorCalculatorO2Inspiratory
    Private ExpiratoryField As PreferenceGasCalculatorCalculatorO2Expiratory
    Private ParamIDField As String
    Private DisplayNameField As String
    ''' <summary>
    ''' These three doubles default to 0.0. This class only stores them and computes nothing from
    ''' them.
    ''' </summary>
    Private MolecularWeightField As Double
    Private ViscosityCoefficientField As Double
    Private ViscosityInterceptField As Double

    <XmlAttribute()> _
    Public Property MolecularWeight() As Double
        Get
            Return Me.MolecularWeightField
        End Get
        Set(ByVal value As Double)
            Me.MolecularWeightField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property ViscosityCoefficient() As Double
        Get
            Return Me.ViscosityCoefficientField
        End Get
        Set(ByVal value As Double)
            Me.ViscosityCoefficientField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property ViscosityIntercept() As Double
        Get
            Return Me.ViscosityInterceptField
        End Get
        Set(ByVal value As Double)
            Me.ViscosityInterceptField = value
        End Set
    End Property
    ''' <summary>
    ''' BalanceGas has no XmlAttribute, so the serializer writes it as a child element named
    ''' BalanceGas carrying the thirteen flag attributes.
    ''' </summary>
    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorO2BalanceGas
        Get
            Return Me.BalanceGasField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorO2BalanceGas)
            Me.BalanceGasField = value
        End Set
    End Property
    ''' <summary>
    ''' Inspiratory and Expiratory are likewise nested elements, each with its own Value element
    ''' below it.
    ''' </summary>
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorO2Inspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorO2Inspiratory)
            Me.InspiratoryField = value
        End Set
    End Property
    Public Property Expiratory() As PreferenceGasCalculatorCalculatorO2Expiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorO2Expiratory)
            Me.ExpiratoryField = value
        End Set
    End Property
    ''' <summary>
    ''' ParamID and DisplayName are string attributes. When a value is Nothing the serializer leaves
    ''' the attribute out, and loading XML without the attribute leaves the property Nothing.
    ''' </summary>
    <XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set(ByVal value As String)
            Me.DisplayNameField = value
        End Set
    End Property
    ''' <summary>
    ''' Deep copy. Each child is copied through its own Clone, so the result shares no mutable
    ''' object with the source. The strings are shared, which is harmless because .NET strings are
    ''' immutable. BalanceGas, Expiratory and Inspiratory must all be non-null, because calling
    ''' Clone on Nothing throws NullReferenceException.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorO2
        Dim pgCalculatorcalculatorO2 As New PreferenceGasCalculatorCalculatorO2
        ' The children are cloned in the order BalanceGas, Expiratory, Inspiratory. The first one
        ' that is Nothing throws, and the partly filled copy is never returned to the caller.
        pgCalculatorcalculatorO2.BalanceGas = BalanceGas.Clone()
        pgCalculatorcalculatorO2.Expiratory = Expiratory.Clone()
        pgCalculatorcalculatorO2.Inspiratory = Inspiratory.Clone()
        pgCalculatorcalculatorO2.DisplayName = DisplayName
        ' The doubles are copied by value, so changing MolecularWeight or either viscosity term on
        ' the clone leaves the source unchanged.
        pgCalculatorcalculatorO2.MolecularWeight = MolecularWeight
        pgCalculatorcalculatorO2.ParamID = ParamID
        pgCalculatorcalculatorO2.ViscosityCoefficient = ViscosityCoefficient
        pgCalculatorcalculatorO2.ViscosityIntercept = ViscosityIntercept
        Return pgCalculatorcalculatorO2
    End Function
End Class

''' <summary>
''' Thirteen Boolean flags, BG1 to BG13, named after the same BG slots as the double holders. They
''' are serialized as true/false attributes of the BalanceGas element.
''' </summary>
<Serializable()> _
<System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
<XmlType(AnonymousType:=True)> _
<System.ComponentModel.DesignerCategory("code")> _
Public Class PreferenceGasCalculatorCalculatorO2BalanceGas
    ''' <summary>
    ''' Flags default to False, so a flag whose attribute is absent from the XML reads as False.
    ''' </summary>
    Private BG1Field As Boolean
    Private BG2Field As Boolean
    Private BG3Field As Boolean
    Private BG4Field As Boolean
    Private BG5Field As Boolean
    Private BG6Field As Boolean
    Private BG7Field As Boolean
    Private BG8Field As Boolean
    Private BG9Field As Boolean
    Private BG10Field As Boolean
    Private BG11Field As Boolean
    Private BG12Field As Boolean
    Private BG13Field As Boolean

    ''' <summary>
    ''' Boolean version of the name lookup. Unlike the Double indexers, it assigns the match to the
    ''' property name instead of returning, so the loop continues over the remaining properties. The
    ''' result is still the matched flag because names are unique. An unknown name leaves the
    ''' default False, for example obj("BG20") is False. As with the Double version, only BG1 to
    ''' BG13 are valid names.
    ''' </summary>
    <XmlAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Boolean
        Get
            Dim pi As System.Reflection.PropertyInfo
            Dim pn As String
            For Each pi In GetType(PreferenceGasCalculatorCalculatorO2BalanceGas).GetProperties()
                pn = pi.Name.ToString()
                If PropName = pn Then
                    ' Assigning to GetPropertyValue sets the Get's return value without leaving
                    ' the loop. That value is returned when the For Each finishes.
                    GetPropertyValue = CType(pi.GetValue(Me, New Object() {}), Boolean)
                End If
            Next
        End Get
    End Property
    ''' <summary>
    ''' obj.SetPropertyValue("BG2") = True sets flag BG2 through its setter. Unknown names are
    ''' ignored silently. The boxed Boolean passed to SetValue matches the Boolean type of every BG
    ''' property here.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Boolean
        Set(ByVal value As Boolean)
            Dim pi As System.Reflection.PropertyInfo
            Dim pn As String
            For Each pi In GetType(PreferenceGasCalculatorCalculatorO2BalanceGas).GetProperties()
                pn = pi.Name.ToString()
                If PropName = pn Then
                    pi.SetValue(Me, value, New Object() {})
                End If
            Next
        End Set
    End Property
    ''' <summary>
    ''' Serialized as attribute BG1. BG2 to BG13 repeat the same field pass-through.
    ''' </summary>
    <XmlAttribute()> _
    Public Property BG1() As Boolean
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG1Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG2() As Boolean
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG2Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG3() As Boolean
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG3Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG4() As Boolean
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG4Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG5() As Boolean
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG5Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG6() As Boolean
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG6Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG7() As Boolean
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG7Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG8() As Boolean
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG8Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG9() As Boolean
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG9Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG10() As Boolean
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG10Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG11() As Boolean
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG11Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG12() As Boolean
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG12Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG13() As Boolean
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG13Field = value
        End Set
    End Property
    ''' <summary>
    ''' Copies the thirteen flags into a new instance. The assignment order (BG1, then BG10 to BG13,
    ''' then BG2 to BG9) makes no difference because each flag is independent.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorO2BalanceGas
        Dim pgCalculatorCalculatorO2BalanceGas As New PreferenceGasCalculatorCalculatorO2BalanceGas
        pgCalculatorCalculatorO2BalanceGas.BG1 = BG1
        pgCalculatorCalculatorO2BalanceGas.BG10 = BG10
        pgCalculatorCalculatorO2BalanceGas.BG11 = BG11
        pgCalculatorCalculatorO2BalanceGas.BG12 = BG12
        pgCalculatorCalculatorO2BalanceGas.BG13 = BG13
        pgCalculatorCalculatorO2BalanceGas.BG2 = BG2
        pgCalculatorCalculatorO2BalanceGas.BG3 = BG3
        pgCalculatorCalculatorO2BalanceGas.BG4 = BG4
        pgCalculatorCalculatorO2BalanceGas.BG5 = BG5
        pgCalculatorCalculatorO2BalanceGas.BG6 = BG6
        pgCalculatorCalculatorO2BalanceGas.BG7 = BG7
        pgCalculatorCalculatorO2BalanceGas.BG8 = BG8
        pgCalculatorCalculatorO2BalanceGas.BG9 = BG9
        Return pgCalculatorCalculatorO2BalanceGas
    End Function
End Class

''' <summary>
''' One breath-phase setting for O2. It has a Value child holding the thirteen doubles, plus
''' ParamID, a Datatype name, digit counts, and MinValue and MaxValue kept as strings.
''' </summary>
<Serializable()> _
<System.ComponentModel.DesignerCategory("code")> _
<System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
<XmlType(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorO2Inspiratory
    Private ValueField As PreferenceGasCalculatorCalculatorO2InspiratoryValue
    Private ParamIDField As String
    ''' <summary>
    ''' Datatype and the two limit strings are stored exactly as given. This class neither parses
    ''' MinValue or MaxValue nor checks the numbers in Value against them.
    ''' </summary>
    Private DatatypeField As String
    ''' <summary>
    ''' NoOfIntegers and NoofDecimals are Byte, so each holds 0 to 255.
    ''' </summary>
    Private NoOfIntegersField As Byte
    Private NoofDecimalsField As Byte
    Private MaxValueField As String
    Private MinValueField As String

    ''' <summary>
    ''' Value has no XmlAttribute, so it is written as a nested Value element carrying the BG1 to
    ''' BG13 attributes.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorO2InspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorO2InspiratoryValue)
            Me.ValueField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set(ByVal value As String)
            Me.DatatypeField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.NoOfIntegersField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.NoofDecimalsField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set(ByVal value As String)
            Me.MaxValueField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set(ByVal value As String)
            Me.MinValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Copies the scalar settings and clones Value, so the copy's Value is a separate object. Value
    ''' must not be Nothing, or Value.Clone() throws NullReferenceException after the scalar fields
    ''' have already been set on the discarded copy.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorO2Inspiratory
        Dim pgCalculatorCalculatorO2Inspiratory As New PreferenceGasCalculatorCalculatorO2Inspiratory
        pgCalculatorCalculatorO2Inspiratory.Datatype = Datatype
        pgCalculatorCalculatorO2Inspiratory.MaxValue = MaxValue
        pgCalculatorCalculatorO2Inspiratory.MinValue = MinValue
        pgCalculatorCalculatorO2Inspiratory.NoofDecimals = NoofDecimals
        pgCalculatorCalculatorO2Inspiratory.NoOfIntegers = NoOfIntegers
        pgCalculatorCalculatorO2Inspiratory.ParamID = ParamID
        ' Cloning Value instead of assigning the reference keeps a later slot edit on one tree
        ' from showing up in the other.
        pgCalculatorCalculatorO2Inspiratory.Value = Value.Clone()
        Return pgCalculatorCalculatorO2Inspiratory
    End Function
End Class

''' <summary>
''' Thirteen-slot double holder that serves as the Value of the O2 inspiratory setting. Its members
''' behave like those of the N2 expiratory value class, but it is a separate type.
''' </summary>
<Serializable()> _
<XmlType(AnonymousType:=True)> _
<System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
<System.ComponentModel.DesignerCategory("code")> _
Public Class PreferenceGasCalculatorCalculatorO2InspiratoryValue
    ''' <summary>
    ''' Each slot starts at 0.0 until it is set or loaded.
    ''' </summary>
    Private BG1Field As Double
    Private BG2Field As Double
    Private BG3Field As Double
    Private BG4Field As Double
    Private BG5Field As Double
    Private BG6Field As Double
    Private BG7Field As Double
    Private BG8Field As Double
    Private BG9Field As Double
    Private BG10Field As Double
    Private BG11Field As Double
    Private BG12Field As Double
    Private BG13Field As Double

    ''' <summary>
    ''' The reflection scan uses this type's own property list, so it finds this class's BG1 to
    ''' BG13. An unmatched name returns 0.0 after the loop, and the names of the indexer and
    ''' SetPropertyValue themselves are not valid arguments.
    ''' </summary>
    <XmlAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim pi As System.Reflection.PropertyInfo
            Dim pn As String
            Dim pv As Double
            For Each pi In GetType(PreferenceGasCalculatorCalculatorO2InspiratoryValue).GetProperties()
                pn = pi.Name.ToString()
                If PropName = pn Then
                    pv = CType(pi.GetValue(Me, New Object() {}), Double)
                    Return pv
                End If
            Next
        End Get
    End Property
    ''' <summary>
    ''' Sets the named slot through its setter. A misspelt name such as "bg1" or "BG14" matches
    ''' nothing, so the call has no effect.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim pi As System.Reflection.PropertyInfo
            Dim pn As String
            For Each pi In GetType(PreferenceGasCalculatorCalculatorO2InspiratoryValue).GetProperties()
                pn = pi.Name.ToString()
                If PropName = pn Then
                    pi.SetValue(Me, value, New Object() {})
                End If
            Next
        End Set
    End Property
    ''' <summary>
    ''' Attribute BG1. BG2 to BG13 repeat this plain field pass-through.
    ''' </summary>
    <XmlAttribute()> _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Double)
            Me.BG1Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Double)
            Me.BG2Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Double)
            Me.BG3Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Double)
            Me.BG4Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Double)
            Me.BG5Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Double)
            Me.BG6Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Double)
            Me.BG7Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Double)
            Me.BG8Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Double)
            Me.BG9Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Double)
            Me.BG10Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Double)
            Me.BG11Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Double)
            Me.BG12Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Double)
            Me.BG13Field = value
        End Set
    End Property
    ''' <summary>
    ''' Copies all thirteen doubles into a new holder. The assignment order is irrelevant, and the
    ''' clone is fully independent of the source.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorO2InspiratoryValue
        Dim pgCalculatorcalculatorO2InspiratoryValue As New PreferenceGasCalculatorCalculatorO2InspiratoryValue
        pgCalculatorcalculatorO2InspiratoryValue.BG1 = BG1
        pgCalculatorcalculatorO2InspiratoryValue.BG10 = BG10
        pgCalculatorcalculatorO2InspiratoryValue.BG11 = BG11
        pgCalculatorcalculatorO2InspiratoryValue.BG12 = BG12
        pgCalculatorcalculatorO2InspiratoryValue.BG13 = BG13
        pgCalculatorcalculatorO2InspiratoryValue.BG2 = BG2
        pgCalculatorcalculatorO2InspiratoryValue.BG3 = BG3
        pgCalculatorcalculatorO2InspiratoryValue.BG4 = BG4
        pgCalculatorcalculatorO2InspiratoryValue.BG5 = BG5
        pgCalculatorcalculatorO2InspiratoryValue.BG6 = BG6
        pgCalculatorcalculatorO2InspiratoryValue.BG7 = BG7
        pgCalculatorcalculatorO2InspiratoryValue.BG8 = BG8
        pgCalculatorcalculatorO2InspiratoryValue.BG9 = BG9
        Return pgCalculatorcalculatorO2InspiratoryValue
    End Function
End Class

''' <summary>
''' Expiratory counterpart of the O2 inspiratory setting, with the same scalar members and Clone
''' behaviour. Its Value is the O2 expiratory value holder.
''' </summary>
<Serializable()> _
<XmlType(AnonymousType:=True)> _
<System.ComponentModel.DesignerCategory("code")> _
<System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCalculatorO2Expiratory
    Private ValueField As PreferenceGasCalculatorCalculatorO2ExpiratoryValue
    Private ParamIDField As String
    Private DatatypeField As String
    Private NoOfIntegersField As Byte
    Private NoofDecimalsField As Byte
    ''' <summary>
    ''' The limits are strings and are never compared with the Value slots inside this class.
    ''' </summary>
    Private MaxValueField As String
    Private MinValueField As String

    ''' <summary>
    ''' Written as a nested Value element, since it carries no XmlAttribute.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorO2ExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorO2ExpiratoryValue)
            Me.ValueField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set(ByVal value As String)
            Me.DatatypeField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.NoOfIntegersField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.NoofDecimalsField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set(ByVal value As String)
            Me.MaxValueField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set(ByVal value As String)
            Me.MinValueField = value
        End Set
    End Property
    ''' <summary>
    ''' Copies ParamID, Datatype, the digit counts and the limit strings, then clones Value. Value
    ''' must be set beforehand, or the final step throws NullReferenceException.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorO2Expiratory
        Dim pgCalculatorcalculatorO2Expiratory As New PreferenceGasCalculatorCalculatorO2Expiratory
        pgCalculatorcalculatorO2Expiratory.Datatype = Datatype
        pgCalculatorcalculatorO2Expiratory.MaxValue = MaxValue
        pgCalculatorcalculatorO2Expiratory.MinValue = MinValue
        pgCalculatorcalculatorO2Expiratory.NoofDecimals = NoofDecimals
        pgCalculatorcalculatorO2Expiratory.NoOfIntegers = NoOfIntegers
        pgCalculatorcalculatorO2Expiratory.ParamID = ParamID
        pgCalculatorcalculatorO2Expiratory.Value = Value.Clone()
        Return pgCalculatorcalculatorO2Expiratory
    End Function
End Class

''' <summary>
''' Thirteen-slot double holder used as the Value of the O2 expiratory setting. Its lookup, setter
''' and Clone work like those of the inspiratory value holder.
''' </summary>
<Serializable()> _
<System.ComponentModel.DesignerCategory("code")> _
<XmlType(AnonymousType:=True)> _
<System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCalculatorO2ExpiratoryValue
    Private BG1Field As Double
    Private BG2Field As Double
    Private BG3Field As Double
    Private BG4Field As Double
    Private BG5Field As Double
    Private BG6Field As Double
    Private BG7Field As Double
    Private BG8Field As Double
    Private BG9Field As Double
    Private BG10Field As Double
    Private BG11Field As Double
    Private BG12Field As Double
    Private BG13Field As Double

    ''' <summary>
    ''' Looks up the slot by name through reflection and returns at the first match. For example,
    ''' obj("BG7") returns BG7, while an unknown name falls through and yields 0.0.
    ''' </summary>
    <XmlAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim pi As System.Reflection.PropertyInfo
            Dim pn As String
            Dim pv As Double
            For Each pi In GetType(PreferenceGasCalculatorCalculatorO2ExpiratoryValue).GetProperties()
                pn = pi.Name.ToString()
                If PropName = pn Then
                    pv = CType(pi.GetValue(Me, New Object() {}), Double)
                    Return pv
                End If
            Next
        End Get
    End Property
    ''' <summary>
    ''' Writes by name through reflection. Each property is examined once, and the unique names mean
    ''' at most one slot changes.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim pi As System.Reflection.PropertyInfo
            Dim pn As String
            For Each pi In GetType(PreferenceGasCalculatorCalculatorO2ExpiratoryValue).GetProperties()
                pn = pi.Name.ToString()
                If PropName = pn Then
                    pi.SetValue(Me, value, New Object() {})
                End If
            Next
        End Set
    End Property
    ''' <summary>
    ''' Attribute BG1. BG2 to BG13 repeat the same pass-through to their backing fields.
    ''' </summary>
    <XmlAttribute()> _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Double)
            Me.BG1Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Double)
            Me.BG2Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Double)
            Me.BG3Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Double)
            Me.BG4Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Double)
            Me.BG5Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Double)
            Me.BG6Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Double)
            Me.BG7Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Double)
            Me.BG8Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Double)
            Me.BG9Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Double)
            Me.BG10Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Double)
            Me.BG11Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Double)
            Me.BG12Field = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Double)
            Me.BG13Field = value
        End Set
    End Property
    ''' <summary>
    ''' Copies every slot into a new instance. A slot added to this class must also be copied here,
    ''' or its value will be lost in clones.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorO2ExpiratoryValue
        Dim pgCalculatorcalculatorO2ExpiratoryValue As New PreferenceGasCalculatorCalculatorO2ExpiratoryValue
        pgCalculatorcalculatorO2ExpiratoryValue.BG1 = BG1
        pgCalculatorcalculatorO2ExpiratoryValue.BG10 = BG10
        pgCalculatorcalculatorO2ExpiratoryValue.BG11 = BG11
        pgCalculatorcalculatorO2ExpiratoryValue.BG12 = BG12
        pgCalculatorcalculatorO2ExpiratoryValue.BG13 = BG13
        pgCalculatorcalculatorO2ExpiratoryValue.BG2 = BG2
        pgCalculatorcalculatorO2ExpiratoryValue.BG3 = BG3
        pgCalculatorcalculatorO2ExpiratoryValue.BG4 = BG4
        pgCalculatorcalculatorO2ExpiratoryValue.BG5 = BG5
        pgCalculatorcalculatorO2ExpiratoryValue.BG6 = BG6
        pgCalculatorcalculatorO2ExpiratoryValue.BG7 = BG7
        pgCalculatorcalculatorO2ExpiratoryValue.BG8 = BG8
        pgCalculatorcalculatorO2ExpiratoryValue.BG9 = BG9
        Return pgCalculatorcalculatorO2ExpiratoryValue
    End Function
End Class

''' <summary>
''' CO2 gas node with the same members as the O2 node: three double attributes, ParamID and
''' DisplayName, plus balance-gas, inspiratory and expiratory children of CO2-specific types.
''' </summary>
<Serializable()> _
<System.ComponentModel.DesignerCategory("code")> _
<XmlType(AnonymousType:=True)> _
<System.CodeDom.Compiler.GeneratedCode("xsd", "2.0.50727.3038")> _
Public Class PreferenceGasCalculatorCalculatorCO2
    ''' <summary>
    ''' All three children start as Nothing and must be assigned or deserialized before Clone is
    ''' called.
    ''' </summary>
    Private BalanceGasField As PreferenceGasCalculatorCalculatorCO2BalanceGas
    Private InspiratoryField As PreferenceGasCalculatorCalculatorCO2Inspiratory
    Private ExpiratoryField As PreferenceGasCalculatorCalculatorCO2Expiratory
    Private ParamIDField As String
    Private DisplayNameField As String
    Private MolecularWeightField As Double
    Private ViscosityCoefficientField As Double
    Private ViscosityInterceptField As Double

    <XmlAttribute()> _
    Public Property MolecularWeight() As Double
        Get
            Return Me.MolecularWeightField
        End Get
        Set(ByVal value As Double)
            Me.MolecularWeightField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property ViscosityCoefficient() As Double
        Get
            Return Me.ViscosityCoefficientField
        End Get
        Set(ByVal value As Double)
            Me.ViscosityCoefficientField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property ViscosityIntercept() As Double
        Get
            Return Me.ViscosityInterceptField
        End Get
        Set(ByVal value As Double)
            Me.ViscosityInterceptField = value
        End Set
    End Property
    ''' <summary>
    ''' BalanceGas, Inspiratory and Expiratory carry no XmlAttribute, so each is written as a nested
    ''' element under the CO2 element.
    ''' </summary>
    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorCO2BalanceGas
        Get
            Return Me.BalanceGasField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCO2BalanceGas)
            Me.BalanceGasField = value
        End Set
    End Property
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorCO2Inspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCO2Inspiratory)
            Me.InspiratoryField = value
        End Set
    End Property
    Public Property Expiratory() As PreferenceGasCalculatorCalculatorCO2Expiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCO2Expiratory)
            Me.ExpiratoryField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property
    <XmlAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set(ByVal value As String)
            Me.DisplayNameField = value
        End Set
    End Property
    ''' <summary>
    ''' Deep copy that depends on each child type's Clone returning an independent object. The
    ''' scalar attributes are copied directly, and the strings are shared safely because strings
    ''' cannot change.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCO2
        Dim pgCalculatorCalculatorCo2 As New PreferenceGasCalculatorCalculatorCO2
        ' The children are cloned in the order BalanceGas, Expiratory, Inspiratory. If any of them
        ' is Nothing, NullReferenceException is thrown and the half-built copy is discarded, so
        ' callers never receive a partial tree.
        pgCalculatorCalculatorCo2.BalanceGas = BalanceGas.Clone()
        pgCalculatorCalculatorCo2.Expiratory = Expiratory.Clone()
        pgCalculatorCalculatorCo2.Inspiratory = Inspiratory.Clone()
        pgCalculatorCalculatorCo2.DisplayName = DisplayName
        pgCalculatorCalculatorCo2.MolecularWeight = MolecularWeight
        pgCalculatorCalculatorCo2.ParamID = ParamID
        pgCalculatorCalculatorCo2.ViscosityCoefficient = ViscosityCoefficient
        pgCalculatorCalculatorCo2.ViscosityIntercept = ViscosityIntercept
        Return pgCalculatorCalculatorCo2
    End Function
End Class

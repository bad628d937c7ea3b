' Defines XmlSerializer-mapped settings records for a gas calculator: a per-gas record with an ID,
' display name, molecular weight and two viscosity numbers; sets of thirteen BG entries held
' either as Boolean flags or as Doubles; and inspiratory/expiratory parameter records that carry
' digit counts and text limits around a nested Value object. Properties marked XmlAttribute map to
' XML attributes, and the untagged object-typed properties map to child elements, so
' deserialization fills the tree from parent to children. The BG classes offer a string-keyed
' reflection indexer for reading and a separately named write-only property for writing, so
' callers can loop over "BG1" to "BG13" by name. Each Clone copies scalars and calls Clone on
' nested objects, so a parent's Clone needs every child to be set.
Imports System
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Reflection

#Region "Flow gas : HE"
''' <summary>
''' Thirteen independent on/off flags named BG1 to BG13. AnonymousType tells the serializer that
''' this schema type has no name of its own, so it appears only where a parent property refers to
''' it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
Public Class PreferenceGasCalculatorCalculatorHEBalanceGas

    ''' <summary>
    ''' Backing fields start as False, so an XML element that omits a BG attribute deserializes with
    ''' that flag off.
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
    ''' Default indexed property, so a caller reads a flag by name as flags("BG3"). It is read-only,
    ''' so flags("BG3") = True does not compile; writes go through SetPropertyValue instead.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Boolean
        Get
            ' GetProperties returns every public property of this fixed class: BG1 to BG13 plus
            ' the two by-name properties, 15 entries in all. The list is rebuilt on every call, so
            ' lookups inside a loop pay the reflection cost each time.
            Dim pinfos() As PropertyInfo = GetType(PreferenceGasCalculatorCalculatorHEBalanceGas).GetProperties()
            Dim pinfo As PropertyInfo

            ' The loop has no early exit, so every property is visited and the last matching
            ' assignment stands. With no match the getter falls through and returns the Boolean
            ' default False, so a name like "BG14" reads as an unset flag instead of raising an
            ' error.
            For Each pinfo In pinfos
                Dim name As String = pinfo.Name.ToString()

                ' String = follows the file's Option Compare setting. Under the default binary
                ' comparison, "bg3" does not match "BG3" and the lookup yields False.
                If PropName = name Then
                    ' Assigning to the property name sets the getter's return value. For example,
                    ' with BG3 set to True, the BG3 entry matches, GetValue with an empty index
                    ' array reads that non-indexed property, and CBool unboxes True.
                    GetPropertyValue = CBool(pinfo.GetValue(Me, New Object() {}))
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Write half of by-name access, used as flags.SetPropertyValue("BG5") = True. The name is the
    ''' index argument and the assigned Boolean arrives as value.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Boolean
        Set(ByVal value As Boolean)
            ' Me.GetType gives the runtime type, unlike the getter's fixed GetType, so on an
            ' instance of a derived class this search would also include that class's public
            ' properties.
            Dim pinfos() As PropertyInfo = Me.GetType.GetProperties()
            Dim pinfo As PropertyInfo

            ' A name that matches no property changes nothing and raises no error, so a misspelled
            ' key is silently ignored.
            For Each pinfo In pinfos
                Dim name As String = pinfo.Name.ToString()

                If PropName = name Then
                    ' Nothing as the index argument marks a non-indexed property. The boxed
                    ' Boolean goes through the public BG setter, which writes the backing field.
                    pinfo.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Each BG property maps to an XML attribute of the same, case-sensitive name. On reading,
    ''' XmlSerializer accepts "true", "false", "1" or "0". Because no DefaultValue or Specified
    ''' member is declared, every flag is written, including the False ones.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Boolean
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Boolean
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Boolean
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Boolean
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Boolean
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Boolean
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG6Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Boolean
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG7Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Boolean
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG8Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Boolean
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG9Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Boolean
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG10Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Boolean
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG11Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Boolean
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG12Field = value
        End Set
    End Property

    ''' <summary>
    ''' BG13 is the last flag. Clone lists BG1 to BG13 by hand, while both by-name properties find
    ''' members through reflection, so a new flag property also needs its own line in Clone.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Boolean
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a new, independent flag set. Boolean is a value type, so later changes to the copy
    ''' never reach this instance.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorHEBalanceGas
        Dim tempPreferenceGasCalculatorCalculatorHEBalanceGas As New PreferenceGasCalculatorCalculatorHEBalanceGas

        ' The assignment order (BG1, then BG10 to BG13, then BG2 to BG9) has no effect, because
        ' each setter writes only its own field.
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG1 = Me.BG1
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG10 = Me.BG10
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG11 = Me.BG11
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG12 = Me.BG12
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG13 = Me.BG13
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG2 = Me.BG2
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG3 = Me.BG3
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG4 = Me.BG4
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG5 = Me.BG5
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG6 = Me.BG6
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG7 = Me.BG7
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG8 = Me.BG8
        tempPreferenceGasCalculatorCalculatorHEBalanceGas.BG9 = Me.BG9

        Return tempPreferenceGasCalculatorCalculatorHEBalanceGas
    End Function
End Class

''' <summary>
''' Top-level record for one gas. Its scalar attributes describe the gas, and its three untagged
''' object properties become the child elements BalanceGas, Inspiratory and Expiratory.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
Public Class PreferenceGasCalculatorCalculatorHE

    ''' <summary>
    ''' Object fields start as Nothing. XML that lacks one of the child elements leaves the matching
    ''' field Nothing, and Clone below cannot handle that.
    ''' </summary>
    Private BalanceGasField As PreferenceGasCalculatorCalculatorHEBalanceGas

    Private InspiratoryField As PreferenceGasCalculatorCalculatorHEInspiratory

    Private ExpiratoryField As PreferenceGasCalculatorCalculatorHEExpiratory

    Private ParamIDField As String

    Private DisplayNameField As String

    ''' <summary>
    ''' The Double fields default to 0.0 when their attribute is absent, so a missing value is
    ''' indistinguishable from an explicit zero.
    ''' </summary>
    Private MolecularWeightField As Double

    Private ViscosityCoefficientField As Double

    Private ViscosityInterceptField As Double


    ''' <summary>
    ''' Stored exactly as read. XmlSerializer parses and writes Doubles in culture-invariant form,
    ''' always with a decimal point, for example "12.5", whatever the machine's locale. No range or
    ''' unit check happens here.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MolecularWeight() As Double
        Get
            Return Me.MolecularWeightField
        End Get
        Set(ByVal value As Double)
            Me.MolecularWeightField = value
        End Set
    End Property


    ''' <summary>
    ''' The coefficient and intercept are only stored. Nothing in these classes combines them or
    ''' checks their range.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityCoefficient() As Double
        Get
            Return Me.ViscosityCoefficientField
        End Get
        Set(ByVal value As Double)
            Me.ViscosityCoefficientField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityIntercept() As Double
        Get
            Return Me.ViscosityInterceptField
        End Get
        Set(ByVal value As Double)
            Me.ViscosityInterceptField = value
        End Set
    End Property

    ''' <summary>
    ''' Has no XmlAttribute marker, so XmlSerializer writes it as a child element named BalanceGas
    ''' whose own attributes carry the thirteen flags.
    ''' </summary>
    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorHEBalanceGas
        Get
            Return Me.BalanceGasField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorHEBalanceGas)
            Me.BalanceGasField = value
        End Set
    End Property

    ''' <summary>
    ''' Child element named Inspiratory. It holds the digit counts, limits and nested Value for this
    ''' gas's inspiratory parameter.
    ''' </summary>
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorHEInspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorHEInspiratory)
            Me.InspiratoryField = value
        End Set
    End Property

    ''' <summary>
    ''' Child element named Expiratory. Clone copies it by calling that object's own Clone method.
    ''' </summary>
    Public Property Expiratory() As PreferenceGasCalculatorCalculatorHEExpiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorHEExpiratory)
            Me.ExpiratoryField = value
        End Set
    End Property

    ''' <summary>
    ''' Identifier kept verbatim as an XML attribute. This class does not check it for uniqueness or
    ''' format.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property

    ''' <summary>
    ''' Text label. It stays Nothing if the attribute is absent, and Clone passes Nothing through
    ''' unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set(ByVal value As String)
            Me.DisplayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a copy in which each child object is replaced by the result of its own Clone, so the
    ''' copy does not reuse this instance's child objects. Strings are shared, which is harmless
    ''' because .NET strings are immutable.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorHE
        Dim tempPreferenceGasCalculatorCalculatorHE As New PreferenceGasCalculatorCalculatorHE

        ' Precondition: BalanceGas, Expiratory and Inspiratory must all be set. Calling Clone on
        ' Nothing throws NullReferenceException before any scalar is copied.
        tempPreferenceGasCalculatorCalculatorHE.BalanceGas = Me.BalanceGas.Clone
        tempPreferenceGasCalculatorCalculatorHE.Expiratory = Me.Expiratory.Clone
        tempPreferenceGasCalculatorCalculatorHE.Inspiratory = Me.Inspiratory.Clone
        tempPreferenceGasCalculatorCalculatorHE.DisplayName = Me.DisplayName
        tempPreferenceGasCalculatorCalculatorHE.MolecularWeight = Me.MolecularWeight
        tempPreferenceGasCalculatorCalculatorHE.ParamID = Me.ParamID
        tempPreferenceGasCalculatorCalculatorHE.ViscosityCoefficient = Me.ViscosityCoefficient
        tempPreferenceGasCalculatorCalculatorHE.ViscosityIntercept = Me.ViscosityIntercept
        Return tempPreferenceGasCalculatorCalculatorHE
    End Function

End Class

''' <summary>
''' One inspiratory parameter: a nested Value element plus attributes for an ID, a data type name,
''' integer and decimal digit counts, and min/max limits kept as text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
Public Class PreferenceGasCalculatorCalculatorHEInspiratory

    ''' <summary>
    ''' Serialized as a child element named Value. It is the only member that Clone copies by
    ''' calling a further Clone.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorHEInspiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    ''' <summary>
    ''' A Byte limits the digit counts to 0 through 255. A non-numeric attribute, or one outside
    ''' that range, makes XmlSerializer.Deserialize throw InvalidOperationException.
    ''' </summary>
    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    ''' <summary>
    ''' The limits are plain strings, so nothing here parses or compares them numerically. An absent
    ''' attribute leaves Nothing, and any conversion is up to the reader of the record.
    ''' </summary>
    Private MaxValueField As String

    Private MinValueField As String

    Public Property Value() As PreferenceGasCalculatorCalculatorHEInspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorHEInspiratoryValue)
            Me.ValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property

    ''' <summary>
    ''' Free-form type name that this class neither validates nor interprets.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set(ByVal value As String)
            Me.DatatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.NoOfIntegersField = value
        End Set
    End Property

    ''' <summary>
    ''' The attribute name must be spelled exactly NoofDecimals, with a lower-case second o, unlike
    ''' NoOfIntegers. XML attribute matching is case-sensitive, so "NoOfDecimals" in a file would be
    ''' ignored and the field left at 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.NoofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set(ByVal value As String)
            Me.MaxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set(ByVal value As String)
            Me.MinValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the six scalar attributes first and then clones Value.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorHEInspiratory
        Dim tempPreferenceGasCalculatorCalculatorHEInspiratory As New PreferenceGasCalculatorCalculatorHEInspiratory
        tempPreferenceGasCalculatorCalculatorHEInspiratory.Datatype = Me.Datatype
        tempPreferenceGasCalculatorCalculatorHEInspiratory.MaxValue = Me.MaxValue
        tempPreferenceGasCalculatorCalculatorHEInspiratory.MinValue = Me.MinValue
        tempPreferenceGasCalculatorCalculatorHEInspiratory.NoofDecimals = Me.NoofDecimals
        tempPreferenceGasCalculatorCalculatorHEInspiratory.NoOfIntegers = Me.NoOfIntegers
        tempPreferenceGasCalculatorCalculatorHEInspiratory.ParamID = Me.ParamID
        ' A Nothing Value throws NullReferenceException here, after the scalars have gone into a
        ' temporary that is then discarded, so the caller gets no partial copy.
        tempPreferenceGasCalculatorCalculatorHEInspiratory.Value = Me.Value.Clone()

        Return tempPreferenceGasCalculatorCalculatorHEInspiratory
    End Function

End Class
#End Region

#Region "CO2 Types"
''' <summary>
''' Same thirteen-flag layout and by-name access as the HE flag set, but a separate type, so an
''' instance of one cannot be assigned where the other is expected.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
Public Class PreferenceGasCalculatorCalculatorCO2BalanceGas

    ''' <summary>
    ''' Flags default to False until deserialization or a setter changes them.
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
    ''' Reads a flag by name, for example co2Flags("BG7"). A missing name returns False, and the
    ''' loop visits all 15 public properties even after a match.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Boolean
        Get
            ' Searches the class named at compile time, whereas the setter below searches
            ' Me.GetType, the runtime type.
            Dim pinfos() As PropertyInfo = GetType(PreferenceGasCalculatorCalculatorCO2BalanceGas).GetProperties()
            Dim pinfo As PropertyInfo

            For Each pinfo In pinfos
                Dim name As String = pinfo.Name.ToString()

                ' String equality follows Option Compare, so under the default binary mode the
                ' name must match the property's exact case.
                If PropName = name Then
                    GetPropertyValue = CBool(pinfo.GetValue(Me, New Object() {}))
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Write-only by-name setter, used as co2Flags.SetPropertyValue("BG7") = False. An unknown name
    ''' leaves every flag unchanged.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Boolean
        Set(ByVal value As Boolean)
            Dim pinfos() As PropertyInfo = Me.GetType.GetProperties()
            Dim pinfo As PropertyInfo

            For Each pinfo In pinfos
                Dim name As String = pinfo.Name.ToString()

                If PropName = name Then
                    ' The boxed Boolean already matches the BG property type, so SetValue needs no
                    ' conversion.
                    pinfo.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Maps to the XML attribute "BG1". As with the HE flags, "1" and "0" are accepted as well as
    ''' "true" and "false" when reading.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Boolean
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Boolean
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Boolean
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Boolean
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Boolean
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Boolean
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG6Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Boolean
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG7Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Boolean
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG8Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Boolean
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG9Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Boolean
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG10Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Boolean
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG11Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Boolean
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG12Field = value
        End Set
    End Property

    ''' <summary>
    ''' Last flag of the set. Like the HE flag class, its Clone names each property by hand, so a
    ''' new flag needs a matching line there.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Boolean
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Boolean)
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Copies all thirteen flags into a new instance. Nothing is shared afterwards, because the
    ''' fields are value types.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCO2BalanceGas
        Dim tempPreferenceGasCalculatorCalculatorCO2BalanceGas As New PreferenceGasCalculatorCalculatorCO2BalanceGas

        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG1 = Me.BG1
        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG10 = Me.BG10
        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG11 = Me.BG11
        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG12 = Me.BG12
        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG13 = Me.BG13
        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG2 = Me.BG2
        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG3 = Me.BG3
        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG4 = Me.BG4
        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG5 = Me.BG5
        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG6 = Me.BG6
        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG7 = Me.BG7
        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG8 = Me.BG8
        tempPreferenceGasCalculatorCalculatorCO2BalanceGas.BG9 = Me.BG9

        Return tempPreferenceGasCalculatorCalculatorCO2BalanceGas
    End Function
End Class

''' <summary>
''' One Double per BG name, BG1 to BG13. It uses the same property names as the flag classes, so a
''' single name string such as "BG4" can index a flag set and this value set alike.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
Public Class PreferenceGasCalculatorCalculatorCO2InspiratoryValue

    ''' <summary>
    ''' Fields default to 0.0, so an attribute missing from the XML reads back as zero.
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
    ''' Double counterpart of the flag indexer. Unlike the Boolean version, it returns as soon as
    ''' the name matches instead of scanning the whole list.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim pinfos() As PropertyInfo = GetType(PreferenceGasCalculatorCalculatorCO2InspiratoryValue).GetProperties()
            Dim pinfo As PropertyInfo

            For Each pinfo In pinfos
                Dim name As String = pinfo.Name.ToString()

                If PropName = name Then
                    ' Example: with BG2 holding 4.5, values("BG2") scans until the BG2 entry,
                    ' GetValue returns a boxed 4.5 and CDbl unboxes it. values("BG14") matches
                    ' nothing, leaves the loop and returns the Double default 0.0.
                    Return CDbl(pinfo.GetValue(Me, New Object() {}))
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' The value arrives as a Double and is boxed for SetValue, so it matches the BG property type
    ''' exactly. An unknown name stores nothing.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim pinfos() As PropertyInfo = Me.GetType.GetProperties()
            Dim pinfo As PropertyInfo

            For Each pinfo In pinfos
                Dim name As String = pinfo.Name.ToString()

                If PropName = name Then
                    pinfo.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Serialized through XmlConvert rules, so the text uses a decimal point regardless of locale,
    ''' and the special values are written as "NaN", "INF" or "-INF".
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Double)
            Me.BG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Double)
            Me.BG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Double)
            Me.BG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Double)
            Me.BG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Double)
            Me.BG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Double)
            Me.BG6Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Double)
            Me.BG7Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Double)
            Me.BG8Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Double)
            Me.BG9Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Double)
            Me.BG10Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Double)
            Me.BG11Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Double)
            Me.BG12Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Double)
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Every field is a Double, so the returned instance shares no mutable state with this one.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCO2InspiratoryValue
        Dim tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue As New PreferenceGasCalculatorCalculatorCO2InspiratoryValue

        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG1 = Me.BG1
        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG10 = Me.BG10
        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG11 = Me.BG11
        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG12 = Me.BG12
        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG13 = Me.BG13
        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG2 = Me.BG2
        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG3 = Me.BG3
        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG4 = Me.BG4
        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG5 = Me.BG5
        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG6 = Me.BG6
        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG7 = Me.BG7
        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG8 = Me.BG8
        tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue.BG9 = Me.BG9

        Return tempPreferenceGasCalculatorCalculatorCO2InspiratoryValue
    End Function

End Class

''' <summary>
''' Same thirteen-Double layout and by-name access as the inspiratory value class, but a distinct
''' type, so the two cannot be swapped for each other.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
Public Class PreferenceGasCalculatorCalculatorCO2ExpiratoryValue

    ''' <summary>
    ''' Defaults to 0.0 like the other Double fields, until XML or a setter supplies a value.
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
    ''' Reads by name and returns at the first match. An unrecognised name falls through to the
    ''' Double default 0.0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim pinfos() As PropertyInfo = GetType(PreferenceGasCalculatorCalculatorCO2ExpiratoryValue).GetProperties()
            Dim pinfo As PropertyInfo

            For Each pinfo In pinfos
                Dim name As String = pinfo.Name.ToString()

                If PropName = name Then
                    ' CDbl unboxes the Double that GetValue returns. The empty index array is what
                    ' a non-indexed BG property expects.
                    Return CDbl(pinfo.GetValue(Me, New Object() {}))
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' This setter searches the fixed class type and passes an empty array as the index argument.
    ''' For a non-indexed property, SetValue treats the empty array the same as the Nothing that the
    ''' other setters pass.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim pinfos() As PropertyInfo = GetType(PreferenceGasCalculatorCalculatorCO2ExpiratoryValue).GetProperties()
            Dim pinfo As PropertyInfo

            For Each pinfo In pinfos
                Dim name As String = pinfo.Name.ToString()

                If PropName = name Then
                    pinfo.SetValue(Me, value, New Object() {})
                End If
            Next
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get
        Set(ByVal value As Double)
            Me.BG1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get
        Set(ByVal value As Double)
            Me.BG2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get
        Set(ByVal value As Double)
            Me.BG3Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get
        Set(ByVal value As Double)
            Me.BG4Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get
        Set(ByVal value As Double)
            Me.BG5Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get
        Set(ByVal value As Double)
            Me.BG6Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get
        Set(ByVal value As Double)
            Me.BG7Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get
        Set(ByVal value As Double)
            Me.BG8Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get
        Set(ByVal value As Double)
            Me.BG9Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get
        Set(ByVal value As Double)
            Me.BG10Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get
        Set(ByVal value As Double)
            Me.BG11Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get
        Set(ByVal value As Double)
            Me.BG12Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get
        Set(ByVal value As Double)
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Copies BG1 through BG13 in order. Any order gives the same result, because each setter
    ''' touches only its own field.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCO2ExpiratoryValue
        Dim tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue As New PreferenceGasCalculatorCalculatorCO2ExpiratoryValue

        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG1 = Me.BG1
        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG2 = Me.BG2
        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG3 = Me.BG3
        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG4 = Me.BG4
        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG5 = Me.BG5
        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG6 = Me.BG6
        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG7 = Me.BG7
        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG8 = Me.BG8
        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG9 = Me.BG9
        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG10 = Me.BG10
        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG11 = Me.BG11
        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG12 = Me.BG12
        tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue.BG13 = Me.BG13

        Return tempPreferenceGasCalculatorCalculatorCO2ExpiratoryValue
    End Function

End Class

''' <summary>
''' Inspiratory parameter record for the CO2 group. It has the same attributes and Clone contract as
''' the HE inspiratory record, but its Value is the per-BG Double set, so its values can be read by
''' BG name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
Public Class PreferenceGasCalculatorCalculatorCO2Inspiratory

    Private ValueField As PreferenceGasCalculatorCalculatorCO2InspiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    Private MaxValueField As String

    Private MinValueField As String

    ''' <summary>
    ''' Child element named Value. It stays Nothing until deserialization or a caller sets it, and
    ''' Clone needs it to be set.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorCO2InspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCO2InspiratoryValue)
            Me.ValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set(ByVal value As String)
            Me.DatatypeField = value
        End Set
    End Property

    ''' <summary>
    ''' The digit counts are Bytes, so XML values above 255 or below 0 fail deserialization instead
    ''' of wrapping around.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.NoOfIntegersField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.NoofDecimalsField = value
        End Set
    End Property

    ''' <summary>
    ''' The limits stay as raw strings. No parsing or check against the Value entries happens in
    ''' this class.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set(ByVal value As String)
            Me.MaxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set(ByVal value As String)
            Me.MinValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the scalar attributes and then replaces Value with its own Clone, so the new record
    ''' gets its own Double set.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCO2Inspiratory
        Dim tempPreferenceGasCalculatorCalculatorCO2Inspiratory As New PreferenceGasCalculatorCalculatorCO2Inspiratory
        tempPreferenceGasCalculatorCalculatorCO2Inspiratory.Datatype = Me.Datatype
        tempPreferenceGasCalculatorCalculatorCO2Inspiratory.MaxValue = Me.MaxValue
        tempPreferenceGasCalculatorCalculatorCO2Inspiratory.MinValue = Me.MinValue
        tempPreferenceGasCalculatorCalculatorCO2Inspiratory.NoofDecimals = Me.NoofDecimals
        tempPreferenceGasCalculatorCalculatorCO2Inspiratory.NoOfIntegers = Me.NoOfIntegers
        tempPreferenceGasCalculatorCalculatorCO2Inspiratory.ParamID = Me.ParamID
        ' Value must be non-Nothing, or this call throws NullReferenceException and the partly
        ' filled temporary is dropped.
        tempPreferenceGasCalculatorCalculatorCO2Inspiratory.Value = Me.Value.Clone()

        Return tempPreferenceGasCalculatorCalculatorCO2Inspiratory
    End Function

End Class

''' <summary>
''' Expiratory counterpart of the CO2 inspiratory record, holding the expiratory per-BG Double set
''' in its Value.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
Public Class PreferenceGasCalculatorCalculatorCO2Expiratory

    ''' <summary>
    ''' Holds the thirteen expiratory Doubles. It is serialized as a child element and, like the
    ''' other object fields, starts as Nothing.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorCO2ExpiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    Private MaxValueField As String

    Private MinValueField As String

    Public Property Value() As PreferenceGasCalculatorCalculatorCO2ExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCO2ExpiratoryValue)
            Me.ValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set(ByVal value As String)
            Me.ParamIDField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Datatype() As String
        Get
            Return Me.DatatypeField
        End Get
        Set(ByVal value As String)
            Me.DatatypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoOfIntegers() As Byte
        Get
            Return Me.NoOfIntegersField
        End Get
        Set(ByVal value As Byte)
            Me.NoOfIntegersField = value
        End Set
    End Property

    ''' <summary>
    ''' The attribute must be named exactly "NoofDecimals" in the XML. Any other capitalisation is
    ''' ignored and leaves 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NoofDecimals() As Byte
        Get
            Return Me.NoofDecimalsField
        End Get
        Set(ByVal value As Byte)
            Me.NoofDecimalsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaxValue() As String
        Get
            Return Me.MaxValueField
        End Get
        Set(ByVal value As String)
            Me.MaxValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinValue() As String
        Get
            Return Me.MinValueField
        End Get
        Set(ByVal value As String)
            Me.MinValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the six scalar attributes, then gives the new record its own copy of the expiratory
    ''' values.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCO2Expiratory
        Dim tempPreferenceGasCalculatorCalculatorCO2Expiratory As New PreferenceGasCalculatorCalculatorCO2Expiratory
        tempPreferenceGasCalculatorCalculatorCO2Expiratory.Datatype = Me.Datatype
        tempPreferenceGasCalculatorCalculatorCO2Expiratory.MaxValue = Me.MaxValue
        tempPreferenceGasCalculatorCalculatorCO2Expiratory.MinValue = Me.MinValue
        tempPreferenceGasCalculatorCalculatorCO2Expiratory.NoofDecimals = Me.NoofDecimals
        tempPreferenceGasCalculatorCalculatorCO2Expiratory.NoOfIntegers = Me.NoOfIntegers
        tempPreferenceGasCalculatorCalculatorCO2Expiratory.ParamID = Me.ParamID
        ' Throws NullReferenceException if Value was never set, because Clone is called on it
        ' directly.
        tempPreferenceGasCalculatorCalculatorCO2Expiratory.Value = Me.Value.Clone()

        Return tempPreferenceGasCalculatorCalculatorCO2Expiratory
    End Function

End Class
#End Region

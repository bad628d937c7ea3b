''' <summary>
''' Holds XML-serializable settings for one pair of custom gas-calculator entries: a Custom8 entry,
''' plus the inspiratory and expiratory value sets of a Custom7 entry. Custom8 groups three parts:
''' 13 balance-gas boolean flags, an inspiratory block and an expiratory block. Each block carries
''' 13 double values (BG1 to BG13) and formatting attributes. Scalar members serialize as XML
''' attributes and nested objects as child elements. The value and flag classes can read and write
''' any BGn member by name through reflection, so callers can loop over "BG1".."BG13". Clone methods
''' rebuild each level by calling the child's Clone, giving a deep copy.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom8

    ''' <summary>
    ''' Backing store for the 13 balance-gas flags. Clone dereferences it, so it must be set before
    ''' Clone is called.
    ''' </summary>
    Private BalanceGasField As PreferenceGasCalculatorCalculatorCustom8BalanceGas

    ''' <summary>
    ''' Inspiratory block with its own value set and formatting metadata. Clone reaches it through
    ''' Me.Inspiratory.Clone.
    ''' </summary>
    Private InspiratoryField As PreferenceGasCalculatorCalculatorCustom8Inspiratory

    ''' <summary>
    ''' Expiratory block, the counterpart of InspiratoryField. Clone also dereferences it.
    ''' </summary>
    Private ExpiratoryField As PreferenceGasCalculatorCalculatorCustom8Expiratory

    ''' <summary>
    ''' Stored as text exactly as read from the XML attribute. Nothing here checks that it is unique
    ''' or non-empty.
    ''' </summary>
    Private ParamIDField As String

    Private DisplayNameField As String

    ''' <summary>
    ''' Kept as a string rather than a number, so no parsing or range check happens here. Any
    ''' numeric conversion is up to the caller, and malformed text passes through serialization
    ''' untouched.
    ''' </summary>
    Private MolecularWeightField As String

    ''' <summary>
    ''' Also text. Together with ViscosityIntercept it is copied verbatim by Clone and never
    ''' combined or evaluated in this class.
    ''' </summary>
    Private ViscosityCoefficientField As String

    Private ViscosityInterceptField As String

    ''' <summary>
    ''' XmlAttributeAttribute makes XmlSerializer write this as an attribute on the Custom8 element
    ''' instead of a nested element. A null value means the attribute is simply omitted.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MolecularWeight() As String
        Get
            Return Me.MolecularWeightField
        End Get
        Set(ByVal value As String)
            Me.MolecularWeightField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityCoefficient() As String
        Get
            Return Me.ViscosityCoefficientField
        End Get
        Set(ByVal value As String)
            Me.ViscosityCoefficientField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityIntercept() As String
        Get
            Return Me.ViscosityInterceptField
        End Get
        Set(ByVal value As String)
            Me.ViscosityInterceptField = value
        End Set
    End Property

    ''' <summary>
    ''' Without an XML attribute marker this is serialized as a child element. A missing element
    ''' leaves the property Nothing after deserialization, and Clone would then fail.
    ''' </summary>
    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorCustom8BalanceGas
        Get
            Return Me.BalanceGasField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom8BalanceGas)
            Me.BalanceGasField = value
        End Set
    End Property

    ''' <summary>
    ''' Child element like BalanceGas. Replacing it shares the caller's instance, because the setter
    ''' stores the reference without copying.
    ''' </summary>
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorCustom8Inspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom8Inspiratory)
            Me.InspiratoryField = value
        End Set
    End Property

    ''' <summary>
    ''' Same ownership rule as Inspiratory: the setter keeps the given reference, so later changes
    ''' through the caller's variable show up here.
    ''' </summary>
    Public Property Expiratory() As PreferenceGasCalculatorCalculatorCustom8Expiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom8Expiratory)
            Me.ExpiratoryField = value
        End Set
    End Property

    ''' <summary>
    ''' Serialized as an XML attribute. Clone passes the same string reference to the copy, which is
    ''' harmless because .NET strings are immutable.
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
    ''' Text attribute, copied by reference in Clone like the other strings.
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
    ''' Builds a new instance and fills it field by field. The three nested objects are deep-copied
    ''' through their own Clone methods and the strings are shared, so editing a flag or value on
    ''' the copy never affects the source.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom8
        Dim rVal As New PreferenceGasCalculatorCalculatorCustom8
        ' The first dereference: if BalanceGas is Nothing, a NullReferenceException is raised
        ' here. Since rVal is still local, no half-built copy escapes.
        rVal.BalanceGas = Me.BalanceGas.Clone
        ' Expiratory is cloned before Inspiratory. The two are independent, so the order does not
        ' matter; either being Nothing stops the copy with an exception.
        rVal.Expiratory = Me.Expiratory.Clone
        rVal.Inspiratory = Me.Inspiratory.Clone
        ' Strings are assigned directly. Immutability means sharing them between source and copy
        ' cannot lead to cross-modification.
        rVal.DisplayName = Me.DisplayName
        rVal.MolecularWeight = Me.MolecularWeight
        rVal.ParamID = Me.ParamID
        rVal.ViscosityCoefficient = Me.ViscosityCoefficient
        rVal.ViscosityIntercept = Me.ViscosityIntercept
        Return rVal
    End Function
End Class

''' <summary>
''' Thirteen boolean balance-gas selections, BG1 to BG13, each serialized as an attribute. The class
''' adds name-based access through reflection so callers can address a flag by building its name,
''' for example "BG" &amp; i.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom8BalanceGas

    ''' <summary>
    ''' Backing flag for BG1; like the others it starts as False until set or deserialized.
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
    ''' Default indexed property: bg("BG4") returns the BG4 flag. It scans the public properties of
    ''' this class for one whose name equals PropName and returns that value. If no name matches,
    ''' the Get ends without Return and yields False, the Boolean default, so bg("BG14") silently
    ''' gives False.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Boolean
        Get
            ' Reflection runs on every call: GetProperties is fetched and walked linearly, so this
            ' is slower than reading BGn directly. GetType names this class rather than
            ' Me.GetType, so properties added only in a derived class are never found.
            For Each prop As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom8BalanceGas).GetProperties
                ' prop.Name is already a String; ToString returns the same text. The comparison
                ' uses the VB = operator on strings.
                If PropName = prop.Name.ToString Then
                    ' An empty index array is passed because BGn properties take no parameters.
                    ' The boxed Boolean from GetValue is converted back with CBool.
                    Return CBool(prop.GetValue(Me, {}))
                End If
            Next

        End Get
    End Property

    ''' <summary>
    ''' Write-only counterpart of the indexer, used as bg.SetPropertyValue("BG5") = True. It looks
    ''' up the property by name with reflection and assigns the given value.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Boolean
        Set(ByVal value As Boolean)
            For Each prop As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom8BalanceGas).GetProperties
                ' There is no Exit For, so the scan always visits every property; since names are
                ' distinct, at most one matches. An unmatched name such as "BG0" does nothing and
                ' raises no error.
                If PropName = prop.Name.ToString Then prop.SetValue(Me, value, {})
            Next
        End Set
    End Property

    ''' <summary>
    ''' Flag reachable both directly and as bg("BG1"); serialized as an attribute, so the XML holds
    ''' true or false for it.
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
    ''' Copies all 13 flags into a fresh instance. Booleans are value types, so this copy already
    ''' shares nothing with the source.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom8BalanceGas
        Dim rVal As New PreferenceGasCalculatorCalculatorCustom8BalanceGas
        ' Assignment order (BG1, then BG10 to BG13, then BG2 to BG9) has no effect, because each
        ' flag is independent.
        rVal.BG1 = Me.BG1
        rVal.BG10 = Me.BG10
        rVal.BG11 = Me.BG11
        rVal.BG12 = Me.BG12
        rVal.BG13 = Me.BG13
        rVal.BG2 = Me.BG2
        rVal.BG3 = Me.BG3
        rVal.BG4 = Me.BG4
        rVal.BG5 = Me.BG5
        rVal.BG6 = Me.BG6
        rVal.BG7 = Me.BG7
        rVal.BG8 = Me.BG8
        rVal.BG9 = Me.BG9
        Return rVal
    End Function
End Class

''' <summary>
''' Thirteen double values of the Custom8 inspiratory block. The layout matches the balance-gas
''' flags, so index i of one lines up with index i of the other by name. The same reflection helpers
''' give access by name.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom8InspiratoryValue

    ''' <summary>
    ''' Starts at 0.0 until set or read from XML.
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
    ''' Returns the named BGn value as a Double. Example: after SetPropertyValue("BG3") = 21.5,
    ''' v("BG3") gives 21.5. An unknown name falls through the loop and returns 0.0, which cannot be
    ''' told apart from a stored zero.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' A linear reflection scan on each read, bound to this exact class through GetType.
            For Each prop As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom8InspiratoryValue).GetProperties
                If PropName = prop.Name.ToString Then
                    ' GetValue returns a boxed Double; CDbl unboxes it for the caller.
                    Return CDbl(prop.GetValue(Me, {}))
                End If
            Next

        End Get
    End Property

    ''' <summary>
    ''' Name-based setter. It is write-only because VB allows only one default property, and reading
    ''' by name is already handled by GetPropertyValue.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            For Each prop As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom8InspiratoryValue).GetProperties
                ' Sets the first matching property but keeps scanning. The value is boxed and
                ' passed to SetValue, and it matches the Double type of every BGn property.
                If PropName = prop.Name.ToString Then prop.SetValue(Me, value, {})
            Next
        End Set
    End Property

    ''' <summary>
    ''' Serialized as an XML attribute holding the number in invariant form, as XmlSerializer writes
    ''' doubles.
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
    ''' Copies each of the 13 doubles. All fields are value types, so the new object is fully
    ''' independent of the source.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom8InspiratoryValue
        Dim rVal As New PreferenceGasCalculatorCalculatorCustom8InspiratoryValue
        rVal.BG1 = Me.BG1
        rVal.BG2 = Me.BG2
        rVal.BG3 = Me.BG3
        rVal.BG4 = Me.BG4
        rVal.BG5 = Me.BG5
        rVal.BG6 = Me.BG6
        rVal.BG7 = Me.BG7
        rVal.BG8 = Me.BG8
        rVal.BG9 = Me.BG9
        rVal.BG10 = Me.BG10
        rVal.BG11 = Me.BG11
        rVal.BG12 = Me.BG12
        rVal.BG13 = Me.BG13
        Return rVal
    End Function
End Class

''' <summary>
''' Same shape as the Custom8 inspiratory values, but for the Custom7 entry: 13 doubles with
''' reflection-based access by name. Having a separate class keeps each anonymous XML type distinct.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom7InspiratoryValue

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
    ''' Read by name within this Custom7 value class. A missing name returns 0.0 rather than raising
    ''' an error.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Looks up properties on this Custom7 class only, so names are resolved against its
            ' own BG1 to BG13.
            For Each prop As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom7InspiratoryValue).GetProperties
                If PropName = prop.Name.ToString Then
                    ' Unboxes the reflected value; every BGn here is a Double, so CDbl does not
                    ' change it.
                    Return CDbl(prop.GetValue(Me, {}))
                End If
            Next

        End Get
    End Property

    ''' <summary>
    ''' Assigns by name. Names that do not match leave the object unchanged.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            For Each prop As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom7InspiratoryValue).GetProperties
                ' The loop keeps running after a match, which only costs time because names are
                ' unique.
                If PropName = prop.Name.ToString Then prop.SetValue(Me, value, {})
            Next
        End Set
    End Property

    ''' <summary>
    ''' First of the 13 Custom7 inspiratory values, written as an XML attribute.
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
    ''' Field-by-field copy of the 13 doubles into a new Custom7 inspiratory value set.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom7InspiratoryValue
        Dim rVal As New PreferenceGasCalculatorCalculatorCustom7InspiratoryValue
        rVal.BG1 = Me.BG1
        rVal.BG2 = Me.BG2
        rVal.BG3 = Me.BG3
        rVal.BG4 = Me.BG4
        rVal.BG5 = Me.BG5
        rVal.BG6 = Me.BG6
        rVal.BG7 = Me.BG7
        rVal.BG8 = Me.BG8
        rVal.BG9 = Me.BG9
        rVal.BG10 = Me.BG10
        rVal.BG11 = Me.BG11
        rVal.BG12 = Me.BG12
        rVal.BG13 = Me.BG13
        Return rVal
    End Function
End Class

''' <summary>
''' Expiratory counterpart of the Custom7 inspiratory values: 13 doubles with the same name-based
''' get and set helpers.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom7ExpiratoryValue

    ''' <summary>
    ''' Default 0.0, which is also what the indexer returns for an unknown name.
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
    ''' Example: with BG7 at 4.0, e("BG7") returns 4.0 and e("bg7x") returns 0.0 because no property
    ''' name matches.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Scans this exact class's public properties each time; nothing is cached between
            ' calls.
            For Each prop As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom7ExpiratoryValue).GetProperties
                If PropName = prop.Name.ToString Then
                    ' Converts the boxed Double result for the caller.
                    Return CDbl(prop.GetValue(Me, {}))
                End If
            Next

        End Get
    End Property

    ''' <summary>
    ''' Sets the named value; used like e.SetPropertyValue("BG2") = 1.5.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            For Each prop As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom7ExpiratoryValue).GetProperties
                ' A name that matches nothing is silently ignored, so callers must spell names
                ' exactly as the properties are declared.
                If PropName = prop.Name.ToString Then prop.SetValue(Me, value, {})
            Next
        End Set
    End Property

    ''' <summary>
    ''' First expiratory value, serialized as an attribute.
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
    ''' Returns a new object carrying the same 13 values; no references are shared because every
    ''' field is a Double.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom7ExpiratoryValue
        Dim rVal As New PreferenceGasCalculatorCalculatorCustom7ExpiratoryValue
        rVal.BG1 = Me.BG1
        rVal.BG2 = Me.BG2
        rVal.BG3 = Me.BG3
        rVal.BG4 = Me.BG4
        rVal.BG5 = Me.BG5
        rVal.BG6 = Me.BG6
        rVal.BG7 = Me.BG7
        rVal.BG8 = Me.BG8
        rVal.BG9 = Me.BG9
        rVal.BG10 = Me.BG10
        rVal.BG11 = Me.BG11
        rVal.BG12 = Me.BG12
        rVal.BG13 = Me.BG13
        Return rVal
    End Function
End Class

''' <summary>
''' Inspiratory block of the Custom8 entry. It pairs a value set (child element Value) with display
''' metadata serialized as attributes: an identifier, a data type label, integer and decimal digit
''' counts, and text bounds. Clone deep-copies the value set.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom8Inspiratory

    ''' <summary>
    ''' Owned value set. Clone calls its Clone, so it must not be Nothing at that point.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorCustom8InspiratoryValue

    Private ParamIDField As String

    ''' <summary>
    ''' Free-form type label stored as text; nothing in this class interprets it.
    ''' </summary>
    Private DatatypeField As String

    ''' <summary>
    ''' A Byte, so it can only hold 0 to 255; together with NoofDecimals it describes how many
    ''' digits a value may show.
    ''' </summary>
    Private NoOfIntegersField As Byte

    ''' <summary>
    ''' Decimal-digit count, also limited to the Byte range; it is a plain copy field with no
    ''' rounding applied here.
    ''' </summary>
    Private NoofDecimalsField As Byte

    ''' <summary>
    ''' Upper bound kept as text. Nothing here compares the BGn values against MaxValue or MinValue.
    ''' </summary>
    Private MaxValueField As String

    Private MinValueField As String

    ''' <summary>
    ''' No XML attribute marker, so the value set is written as a nested Value element holding the
    ''' 13 BGn attributes.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom8InspiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom8InspiratoryValue)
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
    ''' Copies the metadata first, then deep-copies Value, so the copy's value set is a separate
    ''' object.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom8Inspiratory
        Dim rVal As New PreferenceGasCalculatorCalculatorCustom8Inspiratory
        rVal.Datatype = Me.Datatype
        rVal.MaxValue = Me.MaxValue
        rVal.MinValue = Me.MinValue
        rVal.NoofDecimals = Me.NoofDecimals
        rVal.NoOfIntegers = Me.NoOfIntegers
        rVal.ParamID = Me.ParamID
        ' Last step and the only dereference: a Nothing Value raises NullReferenceException here
        ' after the metadata is copied. The partly filled rVal is then discarded.
        rVal.Value = Me.Value.Clone
        Return rVal
    End Function
End Class

''' <summary>
''' Expiratory block of the Custom8 entry, with the same layout as the Custom8 inspiratory block.
''' Its Value refers to the Custom8 expiratory value type.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom8Expiratory

    ''' <summary>
    ''' Owned expiratory value set. It is deep-copied by Clone through that type's own Clone.
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorCustom8ExpiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    Private MaxValueField As String

    Private MinValueField As String

    ''' <summary>
    ''' Written as a nested Value element. The setter stores the caller's reference without copying.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom8ExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom8ExpiratoryValue)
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
    ''' Builds an independent copy: the Byte counts are copied by value, the strings share immutable
    ''' text, and Value is cloned.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom8Expiratory
        Dim rVal As New PreferenceGasCalculatorCalculatorCustom8Expiratory
        rVal.Datatype = Me.Datatype
        rVal.MaxValue = Me.MaxValue
        rVal.MinValue = Me.MinValue
        rVal.NoofDecimals = Me.NoofDecimals
        rVal.NoOfIntegers = Me.NoOfIntegers
        rVal.ParamID = Me.ParamID
        ' Fails with NullReferenceException if Value is Nothing, so a Custom8 object must have
        ' both blocks fully populated before it is cloned.
        rVal.Value = Me.Value.Clone
        Return rVal
    End Function
End Class

''' <summary>
''' Expiratory block of the Custom7 entry. Its metadata attributes match the Custom8 blocks and its
''' Value wraps the Custom7 expiratory value set.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom7Expiratory

    ''' <summary>
    ''' Holds the Custom7 expiratory values, which support name-based access such as Value("BG5").
    ''' </summary>
    Private ValueField As PreferenceGasCalculatorCalculatorCustom7ExpiratoryValue

    Private ParamIDField As String

    Private DatatypeField As String

    Private NoOfIntegersField As Byte

    Private NoofDecimalsField As Byte

    Private MaxValueField As String

    Private MinValueField As String

    ''' <summary>
    ''' Serialized as a child element. Replacing it swaps the whole value set by reference.
    ''' </summary>
    Public Property Value() As PreferenceGasCalculatorCalculatorCustom7ExpiratoryValue
        Get
            Return Me.ValueField
        End Get
        Set(ByVal value As PreferenceGasCalculatorCalculatorCustom7ExpiratoryValue)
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
    ''' Copies metadata and then deep-copies Value, giving the same independence as the Custom8
    ''' block clones.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom7Expiratory
        Dim rVal As New PreferenceGasCalculatorCalculatorCustom7Expiratory
        rVal.Datatype = Me.Datatype
        rVal.MaxValue = Me.MaxValue
        rVal.MinValue = Me.MinValue
        rVal.NoofDecimals = Me.NoofDecimals
        rVal.NoOfIntegers = Me.NoOfIntegers
        rVal.ParamID = Me.ParamID
        ' Calls the Custom7 expiratory value Clone; a Nothing Value raises here before the copy is
        ' returned.
        rVal.Value = Me.Value.Clone
        Return rVal
    End Function
End Class

'''<summary>Preference-Gas Calculator-Calculator-N2O</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class PreferenceGasCalculatorCalculatorN2O
    
    ''' <summary>
    ''' Thirteen on/off flags, one per BG slot; Clone needs this to be set.
    ''' </summary>
    Private BalanceGasField As PreferenceGasCalculatorCalculatorN2OBalanceGas
    
    ''' <summary>
    ''' Inspiratory and Expiratory each wrap their own value object of thirteen Double BG slots plus
    ''' metadata. The BalanceGas flags use the same BG1–BG13 names, so one slot name can index all
    ''' three.
    ''' </summary>
    Private InspiratoryField As PreferenceGasCalculatorCalculatorN2OInspiratory
    
    ''' <summary>
    ''' Like Inspiratory and BalanceGas, this has no XmlAttribute marker, so it is serialized as a
    ''' child element.
    ''' </summary>
    Private ExpiratoryField As PreferenceGasCalculatorCalculatorN2OExpiratory
    
    ''' <summary>
    ''' Identifier from this element's ParamID attribute, separate from the ParamID values held by
    ''' Inspiratory and Expiratory; nothing here keeps them consistent.
    ''' </summary>
    Private ParamIDField As String
    
    ''' <summary>
    ''' Label text from the DisplayName attribute; Nothing when the attribute is absent.
    ''' </summary>
    Private DisplayNameField As String
    
    ''' <summary>
    ''' A missing MolecularWeight attribute leaves 0, which callers cannot tell apart from an
    ''' explicit 0.
    ''' </summary>
    Private MolecularWeightField As Double
    
    ''' <summary>
    ''' ViscosityCoefficient and ViscosityIntercept are stored as two independent numbers; no method
    ''' in this class combines them or checks any relation between them.
    ''' </summary>
    Private ViscosityCoefficientField As Double
    
    Private ViscosityInterceptField As Double
    
    ''' <summary>
    ''' Written as an XML attribute using the invariant number format XmlSerializer applies to
    ''' Doubles.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property MolecularWeight() As Double
        Get
            Return Me.MolecularWeightField
        End Get
        Set
            Me.MolecularWeightField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ViscosityCoefficient() As Double
        Get
            Return Me.ViscosityCoefficientField
        End Get
        Set
            Me.ViscosityCoefficientField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ViscosityIntercept() As Double
        Get
            Return Me.ViscosityInterceptField
        End Get
        Set
            Me.ViscosityInterceptField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No XmlAttribute marker, so XmlSerializer maps it to a nested BalanceGas element carrying
    ''' Boolean attributes.
    ''' </summary>
    Public Property BalanceGas() As PreferenceGasCalculatorCalculatorN2OBalanceGas
        Get
            Return Me.BalanceGasField
        End Get
        Set
            Me.BalanceGasField = value
        End Set
    End Property
    
    Public Property Inspiratory() As PreferenceGasCalculatorCalculatorN2OInspiratory
        Get
            Return Me.InspiratoryField
        End Get
        Set
            Me.InspiratoryField = value
        End Set
    End Property
    
    Public Property Expiratory() As PreferenceGasCalculatorCalculatorN2OExpiratory
        Get
            Return Me.ExpiratoryField
        End Get
        Set
            Me.ExpiratoryField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property ParamID() As String
        Get
            Return Me.ParamIDField
        End Get
        Set
            Me.ParamIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property
    
    '''<summary>Create clone object</summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorN2O
        ' Builds a deep copy: the three child objects are cloned recursively, while strings and
        ' Doubles are copied by assignment. There is no Nothing check, so BalanceGas, Expiratory
        ' and Inspiratory must all be set, and Expiratory and Inspiratory must each hold a Value.
        ' Otherwise the call raises NullReferenceException.
        Dim cloned As New PreferenceGasCalculatorCalculatorN2O
        ' Each child Clone creates new objects all the way down to the BG slots, so editing the
        ' copy's flags or values leaves the source unchanged.
        cloned.BalanceGas = Me.BalanceGas.Clone
        cloned.Expiratory = Me.Expiratory.Clone
        cloned.Inspiratory = Me.Inspiratory.Clone
        cloned.DisplayName = Me.DisplayName
        cloned.MolecularWeight = Me.MolecularWeight
        cloned.ParamID = Me.ParamID
        cloned.ViscosityCoefficient = Me.ViscosityCoefficient
        cloned.ViscosityIntercept = Me.ViscosityIntercept
        Return cloned
    End Function
    
End Class
    
    ''' <summary>
    ''' Thirteen Boolean flags, BG1 to BG13, matching the slot names of the value classes. The
    ''' reflection indexer and setter have the same shape as in those classes but are typed Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PreferenceGasCalculatorCalculatorN2OBalanceGas
        
        ''' <summary>
        ''' False on a new instance; an absent BG1 attribute deserializes to False.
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
        ''' Boolean default indexer: obj("BG4") returns BG4. An unmatched name falls through to
        ''' False, which cannot be told apart from a flag that is off.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Default ReadOnly Property [GetPropertyValue](ByVal PropName As String) As Boolean
            Get
                Dim propertyInfos As System.Reflection.PropertyInfo()
                ' Rescans the type's public properties on every call, so a loop over all thirteen
                ' names does thirteen full scans.
                propertyInfos = GetType(PreferenceGasCalculatorCalculatorN2OBalanceGas).GetProperties
                For Each prop As Reflection.PropertyInfo In propertyInfos
                    ' The name match uses VB string equality, so whether case matters depends on
                    ' Option Compare.
                    If PropName = prop.Name.ToString Then
                        ' CType unboxes the Boolean returned by the matched getter.
                        Return CType(prop.GetValue(Me, Nothing), Boolean)
                    End If
                Next
            End Get
        End Property
        
        ''' <summary>
        ''' Write-only setter by name: obj.SetPropertyValue("BG4") = True turns on BG4. A name with
        ''' no matching property is ignored without error.
        ''' </summary>
        Public WriteOnly Property [SetPropertyValue](ByVal PropName As String) As Boolean
            Set(ByVal value As Boolean)
                Dim propertyInfos As System.Reflection.PropertyInfo()
                propertyInfos = GetType(PreferenceGasCalculatorCalculatorN2OBalanceGas).GetProperties
                For Each prop As Reflection.PropertyInfo In propertyInfos
                    ' Scanning continues after a match, but names are unique, so at most one flag
                    ' changes.
                    If PropName = prop.Name.ToString Then
                        prop.SetValue(Me, value, Nothing)
                    End If
                Next
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as BG1="true" or BG1="false", the XML Boolean form XmlSerializer writes.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG1() As Boolean
            Get
                Return Me.BG1Field
            End Get
            Set
                Me.BG1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG2() As Boolean
            Get
                Return Me.BG2Field
            End Get
            Set
                Me.BG2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG3() As Boolean
            Get
                Return Me.BG3Field
            End Get
            Set
                Me.BG3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG4() As Boolean
            Get
                Return Me.BG4Field
            End Get
            Set
                Me.BG4Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG5() As Boolean
            Get
                Return Me.BG5Field
            End Get
            Set
                Me.BG5Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG6() As Boolean
            Get
                Return Me.BG6Field
            End Get
            Set
                Me.BG6Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG7() As Boolean
            Get
                Return Me.BG7Field
            End Get
            Set
                Me.BG7Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG8() As Boolean
            Get
                Return Me.BG8Field
            End Get
            Set
                Me.BG8Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG9() As Boolean
            Get
                Return Me.BG9Field
            End Get
            Set
                Me.BG9Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG10() As Boolean
            Get
                Return Me.BG10Field
            End Get
            Set
                Me.BG10Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG11() As Boolean
            Get
                Return Me.BG11Field
            End Get
            Set
                Me.BG11Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG12() As Boolean
            Get
                Return Me.BG12Field
            End Get
            Set
                Me.BG12Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG13() As Boolean
            Get
                Return Me.BG13Field
            End Get
            Set
                Me.BG13Field = value
            End Set
        End Property
        
        '''<summary>Create clone object</summary>
        Public Function Clone() As PreferenceGasCalculatorCalculatorN2OBalanceGas
            ' Copies each flag by value. BG10–BG13 are assigned before BG2, but the order has no
            ' effect because each setter touches only its own field.
            Dim cloned As New PreferenceGasCalculatorCalculatorN2OBalanceGas
            cloned.BG1 = Me.BG1
            cloned.BG10 = Me.BG10
            cloned.BG11 = Me.BG11
            cloned.BG12 = Me.BG12
            cloned.BG13 = Me.BG13
            cloned.BG2 = Me.BG2
            cloned.BG3 = Me.BG3
            cloned.BG4 = Me.BG4
            cloned.BG5 = Me.BG5
            cloned.BG6 = Me.BG6
            cloned.BG7 = Me.BG7
            cloned.BG8 = Me.BG8
            cloned.BG9 = Me.BG9
            Return cloned
        End Function
        
    End Class
    
    '''<summary>Preference-Gas Calculator-Calculator-N2O-Inspiratory</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PreferenceGasCalculatorCalculatorN2OInspiratory
        
        ''' <summary>
        ''' Inspiratory BG values; Nothing until assigned or deserialized, and Clone below does not
        ''' check it.
        ''' </summary>
        Private ValueField As PreferenceGasCalculatorCalculatorN2OInspiratoryValue
        
        Private ParamIDField As String
        
        Private DatatypeField As String
        
        ''' <summary>
        ''' The Byte type gives a range of 0–255; the class does not relate these digit counts to
        ''' MinValue, MaxValue or the stored Doubles.
        ''' </summary>
        Private NoOfIntegersField As Byte
        
        Private NoofDecimalsField As Byte
        
        ''' <summary>
        ''' Text bounds that the BG setters do not enforce; a value outside them is stored as given.
        ''' </summary>
        Private MaxValueField As String
        
        Private MinValueField As String
        
        ''' <summary>
        ''' Written as a nested Value element, since it has no XmlAttribute marker.
        ''' </summary>
        Public Property Value() As PreferenceGasCalculatorCalculatorN2OInspiratoryValue
            Get
                Return Me.ValueField
            End Get
            Set
                Me.ValueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ParamID() As String
            Get
                Return Me.ParamIDField
            End Get
            Set
                Me.ParamIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Datatype() As String
            Get
                Return Me.DatatypeField
            End Get
            Set
                Me.DatatypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NoOfIntegers() As Byte
            Get
                Return Me.NoOfIntegersField
            End Get
            Set
                Me.NoOfIntegersField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NoofDecimals() As Byte
            Get
                Return Me.NoofDecimalsField
            End Get
            Set
                Me.NoofDecimalsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MaxValue() As String
            Get
                Return Me.MaxValueField
            End Get
            Set
                Me.MaxValueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MinValue() As String
            Get
                Return Me.MinValueField
            End Get
            Set
                Me.MinValueField = value
            End Set
        End Property
        
        '''<summary>Create clone object</summary>
        Public Function Clone() As PreferenceGasCalculatorCalculatorN2OInspiratory
            ' Copies the metadata by assignment and the value object through its own Clone, giving
            ' a copy that shares no mutable state with the source.
            Dim cloned As New PreferenceGasCalculatorCalculatorN2OInspiratory
            cloned.Datatype = Me.Datatype
            cloned.MaxValue = Me.MaxValue
            cloned.MinValue = Me.MinValue
            cloned.NoofDecimals = Me.NoofDecimals
            cloned.NoOfIntegers = Me.NoOfIntegers
            cloned.ParamID = Me.ParamID
            ' No Nothing check here, so Value must be set before cloning or NullReferenceException
            ' is raised.
            cloned.Value = Me.Value.Clone
            Return cloned
        End Function
        
    End Class
    
    ''' <summary>
    ''' Thirteen Double slots for the inspiratory values, with the same reflection indexer and
    ''' setter as the other value classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class PreferenceGasCalculatorCalculatorN2OInspiratoryValue
        
        ''' <summary>
        ''' Starts at 0; every BGn field stays 0 unless it is set directly, by name, or from XML.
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
        ''' Default indexer: obj("BG7") returns BG7. An unmatched name ends the Get without a
        ''' Return, which gives 0.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Default ReadOnly Property [GetPropertyValue](ByVal PropName As String) As Double
            Get
                Dim propertyInfos As System.Reflection.PropertyInfo()
                ' GetProperties runs on every read, so repeated lookups repeat the reflection
                ' scan.
                propertyInfos = GetType(PreferenceGasCalculatorCalculatorN2OInspiratoryValue).GetProperties
                For Each prop As Reflection.PropertyInfo In propertyInfos
                    ' String equality here follows the project's Option Compare setting.
                    If PropName = prop.Name.ToString Then
                        Return CType(prop.GetValue(Me, Nothing), Double)
                    End If
                Next
            End Get
        End Property
        
        ''' <summary>
        ''' Sets a slot by name. With name "BG2" and value 1.25, BG2Field becomes 1.25 and the other
        ''' slots stay as they were; unknown names are ignored.
        ''' </summary>
        Public WriteOnly Property [SetPropertyValue](ByVal PropName As String) As Double
            Set(ByVal value As Double)
                Dim propertyInfos As System.Reflection.PropertyInfo()
                propertyInfos = GetType(PreferenceGasCalculatorCalculatorN2OInspiratoryValue).GetProperties
                For Each prop As Reflection.PropertyInfo In propertyInfos
                    If PropName = prop.Name.ToString Then
                        prop.SetValue(Me, value, Nothing)
                    End If
                Next
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG1() As Double
            Get
                Return Me.BG1Field
            End Get
            Set
                Me.BG1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG2() As Double
            Get
                Return Me.BG2Field
            End Get
            Set
                Me.BG2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG3() As Double
            Get
                Return Me.BG3Field
            End Get
            Set
                Me.BG3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG4() As Double
            Get
                Return Me.BG4Field
            End Get
            Set
                Me.BG4Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG5() As Double
            Get
                Return Me.BG5Field
            End Get
            Set
                Me.BG5Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG6() As Double
            Get
                Return Me.BG6Field
            End Get
            Set
                Me.BG6Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG7() As Double
            Get
                Return Me.BG7Field
            End Get
            Set
                Me.BG7Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG8() As Double
            Get
                Return Me.BG8Field
            End Get
            Set
                Me.BG8Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG9() As Double
            Get
                Return Me.BG9Field
            End Get
            Set
                Me.BG9Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG10() As Double
            Get
                Return Me.BG10Field
            End Get
            Set
                Me.BG10Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG11() As Double
            Get
                Return Me.BG11Field
            End Get
            Set
                Me.BG11Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG12() As Double
            Get
                Return Me.BG12Field
            End Get
            Set
                Me.BG12Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property BG13() As Double
            Get
                Return Me.BG13Field
            End Get
            Set
                Me.BG13Field = value
            End Set
        End Property
        
        '''<summary>Create clone object</summary>
        Public Function Clone() As PreferenceGasCalculatorCalculatorN2OInspiratoryValue
            ' Each of the thirteen Doubles is copied by value, so the clone is independent of the
            ' source.
            Dim cloned As New PreferenceGasCalculatorCalculatorN2OInspiratoryValue
            cloned.BG1 = Me.BG1
            cloned.BG2 = Me.BG2
            cloned.BG3 = Me.BG3
            cloned.BG4 = Me.BG4
            cloned.BG5 = Me.BG5
            cloned.BG6 = Me.BG6
            cloned.BG7 = Me.BG7
            cloned.BG8 = Me.BG8
            cloned.BG9 = Me.BG9
            cloned.BG10 = Me.BG10
            cloned.BG11 = Me.BG11
            cloned.BG12 = Me.BG12
            cloned.BG13 = Me.BG13
            Return cloned
        End Function
        
    End Class
    
    '''<summary>Preference-Gas Calculator-Calculator-N2O-Expiratory</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PreferenceGasCalculatorCalculatorN2OExpiratory
        
        ''' <summary>
        ''' Expiratory BG values; must not be Nothing when Clone is called.
        ''' </summary>
        Private ValueField As PreferenceGasCalculatorCalculatorN2OExpiratoryValue
        
        Private ParamIDField As String
        
        Private DatatypeField As String
        
        Private NoOfIntegersField As Byte
        
        Private NoofDecimalsField As Byte
        
        Private MaxValueField As String
        
        Private MinValueField As String
        
        ''' <summary>
        ''' Serialized as a child Value element, while the metadata properties below become
        ''' attributes of the Expiratory element.
        ''' </summary>
        Public Property Value() As PreferenceGasCalculatorCalculatorN2OExpiratoryValue
            Get
                Return Me.ValueField
            End Get
            Set
                Me.ValueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property ParamID() As String
            Get
                Return Me.ParamIDField
            End Get
            Set
                Me.ParamIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Datatype() As String
            Get
                Return Me.DatatypeField
            End Get
            Set
                Me.DatatypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' If this Byte attribute holds text that is not a whole number or is outside 0–255,
        ''' XmlSerializer fails to deserialize it.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NoOfIntegers() As Byte
            Get
                Return Me.NoOfIntegersField
            End Get
            Set
                Me.NoOfIntegersField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property NoofDecimals() As Byte
            Get
                Return Me.NoofDecimalsField
            End Get
            Set
                Me.NoofDecimalsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as text exactly as read; no code here parses it to a number.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MaxValue() As String
            Get
                Return Me.MaxValueField
            End Get
            Set
                Me.MaxValueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property MinValue() As String
            Get
                Return Me.MinValueField
            End Get
            Set
                Me.MinValueField = value
            End Set
        End Property
        
        '''<summary>Create clone object</summary>
        Public Function Clone() As PreferenceGasCalculatorCalculatorN2OExpiratory
            ' Same copy scheme as the inspiratory wrapper: metadata by assignment, Value through
            ' its own Clone.
            Dim cloned As New PreferenceGasCalculatorCalculatorN2OExpiratory
            cloned.Datatype = Me.Datatype
            cloned.MaxValue = Me.MaxValue
            cloned.MinValue = Me.MinValue
            cloned.NoofDecimals = Me.NoofDecimals
            cloned.NoOfIntegers = Me.NoOfIntegers
            cloned.ParamID = Me.ParamID
            ' Raises NullReferenceException when Value is Nothing, so Value must be set first.
            cloned.Value = Me.Value.Clone
            Return cloned
        End Function
        
    End Class
    

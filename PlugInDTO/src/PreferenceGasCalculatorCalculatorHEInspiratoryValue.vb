''' <summary>
''' Defines XML-serializable holders for the HE inspiratory and expiratory settings. Each of the two
''' value classes carries thirteen Double slots, BG1 to BG13. The expiratory wrapper holds one value
''' object together with parameter metadata: an ID, a data type label, digit counts, and minimum and
''' maximum as text. The BG slots and the metadata are XML attributes, while the wrapper's Value has
''' no attribute marker, so XmlSerializer reads and writes it as a nested element. Both value
''' classes also offer a string-keyed indexer and a matching write-only property that find a slot by
''' name through reflection, so callers can loop over slot names. The Clone methods copy the wrapper
''' and its value object, so edits to a copy never reach the source.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCalculatorHEInspiratoryValue
    
    ''' <summary>
    ''' Backing store for BG1. Like the other twelve BGn fields it is 0 on a new instance, so a slot
    ''' whose attribute is absent from the XML reads back as 0 after deserialization.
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
    ''' Default indexer, so obj("BG3") reads the BG3 property. It walks the public properties by
    ''' reflection and returns the one whose name equals PropName. If none matches, the Get ends
    ''' without a Return and VB yields the Double default, so obj("Unknown") gives 0 instead of
    ''' raising an error, and callers cannot tell a wrong name from a stored 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Default ReadOnly Property [GetPropertyValue](ByVal PropName As String) As Double
        Get
            Dim propertyInfos As System.Reflection.PropertyInfo()
            ' The property list is fetched again on every access, so each indexed read costs a
            ' reflection scan over all public properties of this type.
            propertyInfos = GetType(PreferenceGasCalculatorCalculatorHEInspiratoryValue).GetProperties
            For Each prop As Reflection.PropertyInfo In propertyInfos
                ' Compared with VB's = operator, so case sensitivity follows the project's Option
                ' Compare setting; under the default Binary mode "bg3" does not match BG3.
                If PropName = prop.Name.ToString Then
                    ' GetValue returns the matched getter's result boxed as Object and CType
                    ' unboxes it; with BG3 holding 0.5 this returns 0.5.
                    Return CType(prop.GetValue(Me, Nothing), Double)
                End If
            Next
        End Get
    End Property
    
    ''' <summary>
    ''' Write-only counterpart of the indexer, used as obj.SetPropertyValue("BG3") = 0.5, after
    ''' which obj("BG3") returns 0.5. A name with no match leaves every slot unchanged and raises
    ''' nothing, so a misspelt name is silently lost.
    ''' </summary>
    Public WriteOnly Property [SetPropertyValue](ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim propertyInfos As System.Reflection.PropertyInfo()
            propertyInfos = GetType(PreferenceGasCalculatorCalculatorHEInspiratoryValue).GetProperties
            ' The loop does not stop after a hit, but property names are unique within the type,
            ' so at most one slot is written.
            For Each prop As Reflection.PropertyInfo In propertyInfos
                If PropName = prop.Name.ToString Then
                    prop.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property
    
    ''' <summary>
    ''' Written as a BG1 attribute on the owning element; the other BGn properties follow the same
    ''' pattern.
    ''' </summary>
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
    Public Function Clone() As PreferenceGasCalculatorCalculatorHEInspiratoryValue
        ' Each BG slot is a Double, so assignment copies the value itself; a later change to
        ' either the clone or the source does not show in the other.
        Dim cloned As New PreferenceGasCalculatorCalculatorHEInspiratoryValue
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
    
    '''<summary>Preference-Gas Calculator-Calculator-HE-Expiratory</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
    Public Class PreferenceGasCalculatorCalculatorHEExpiratory
        
        ''' <summary>
        ''' Holds the thirteen BG values; nothing in this class creates it, so it stays Nothing
        ''' until it is assigned or the XML supplies the child element.
        ''' </summary>
        Private ValueField As PreferenceGasCalculatorCalculatorHEExpiratoryValue
        
        ''' <summary>
        ''' Identifier taken from the ParamID attribute and stored as given, with no check for empty
        ''' or duplicate IDs.
        ''' </summary>
        Private ParamIDField As String
        
        ''' <summary>
        ''' Data type label kept as plain text; nothing in this class reads it or uses it to convert
        ''' the BG values.
        ''' </summary>
        Private DatatypeField As String
        
        ''' <summary>
        ''' The Byte type limits digit counts to 0–255; XmlSerializer fails to deserialize an
        ''' attribute value outside that range or one that is not a whole number.
        ''' </summary>
        Private NoOfIntegersField As Byte
        
        Private NoofDecimalsField As Byte
        
        ''' <summary>
        ''' Bounds are kept as strings rather than Doubles, so they round-trip exactly as written in
        ''' the XML; no code here parses them or checks the BG values against them.
        ''' </summary>
        Private MaxValueField As String
        
        Private MinValueField As String
        
        ''' <summary>
        ''' Has no XmlAttribute marker, so XmlSerializer maps it to a nested Value element whose
        ''' attributes are the BG slots.
        ''' </summary>
        Public Property Value() As PreferenceGasCalculatorCalculatorHEExpiratoryValue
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
        Public Function Clone() As PreferenceGasCalculatorCalculatorHEExpiratory
            ' A Value of Nothing stays Nothing in the copy. Strings are shared with the
            ' source, which is enough since .NET strings are immutable.
            Dim cloned As New PreferenceGasCalculatorCalculatorHEExpiratory
            cloned.Datatype = Me.Datatype
            cloned.MaxValue = Me.MaxValue
            cloned.MinValue = Me.MinValue
            cloned.NoofDecimals = Me.NoofDecimals
            cloned.NoOfIntegers = Me.NoOfIntegers
            cloned.ParamID = Me.ParamID
            ' Cloning the nested value object, rather than assigning the reference, keeps the
            ' copy's BG slots independent of the source's.
            If Me.Value IsNot Nothing Then cloned.Value = Me.Value.Clone
            Return cloned
        End Function
        
    End Class
    
    ''' <summary>
    ''' Separate type from the inspiratory value class with the same thirteen Double slots, indexer
    ''' and setter; an instance of one cannot be assigned where the other is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PreferenceGasCalculatorCalculatorHEExpiratoryValue
        
        ''' <summary>
        ''' Starts at 0, and an absent BG1 attribute leaves it at 0.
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
        ''' Looks up a BG slot by name through reflection; an unmatched name returns 0 because the
        ''' Get ends without a Return.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Default ReadOnly Property [GetPropertyValue](ByVal PropName As String) As Double
            Get
                Dim propertyInfos As System.Reflection.PropertyInfo()
                ' GetProperties also lists this indexer and SetPropertyValue, so only the thirteen
                ' BG names map to a plain stored Double.
                propertyInfos = GetType(PreferenceGasCalculatorCalculatorHEExpiratoryValue).GetProperties
                For Each prop As Reflection.PropertyInfo In propertyInfos
                    If PropName = prop.Name.ToString Then
                        Return CType(prop.GetValue(Me, Nothing), Double)
                    End If
                Next
            End Get
        End Property
        
        ''' <summary>
        ''' Sets a slot by name through reflection, for example obj.SetPropertyValue("BG13") = 2.5
        ''' makes obj("BG13") return 2.5; unknown names change nothing.
        ''' </summary>
        Public WriteOnly Property [SetPropertyValue](ByVal PropName As String) As Double
            Set(ByVal value As Double)
                Dim propertyInfos As System.Reflection.PropertyInfo()
                propertyInfos = GetType(PreferenceGasCalculatorCalculatorHEExpiratoryValue).GetProperties
                For Each prop As Reflection.PropertyInfo In propertyInfos
                    If PropName = prop.Name.ToString Then
                        ' Only the property whose name matched is written; the loop keeps scanning
                        ' but no other name can match.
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
        Public Function Clone() As PreferenceGasCalculatorCalculatorHEExpiratoryValue
            ' Copies all thirteen slots by value, so the result shares no state with the source.
            Dim cloned As New PreferenceGasCalculatorCalculatorHEExpiratoryValue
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
    

' Holds thirteen Boolean flags, BG1 to BG13, serialized as attributes of the BalanceGas element of
' a PreferenceGasCalculatorCalculatorCustom7. A flag can be read by name through the default
' property and written by name through SetPropertyValue, both of which find the matching property
' by reflection. Clone returns a separate instance carrying the same thirteen values. The names
' match those of the Double value classes, so a single name string can index either kind.
Option Explicit On
Option Strict On
Imports System.Reflection
''' <summary>
''' AnonymousType:=True declares no named schema type, so the class is serialized only as the
''' content of its enclosing element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom7BalanceGas

    ''' <summary>
    ''' All flags default to False, which is also what deserialization leaves for any BG attribute
    ''' not present in the XML.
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
    ''' Default property: flags("BG12") returns BG12. It scans this declared class's properties,
    ''' compares each name with PropName using =, whose case rule follows Option Compare, and
    ''' returns at the first match. When no name matches, as with Nothing or an empty string, the
    ''' Get finishes without a Return and gives False, so an unknown name reads like a cleared flag.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Boolean
        Get
            Dim myPI As PropertyInfo
            For Each myPI In GetType(PreferenceGasCalculatorCalculatorCustom7BalanceGas).GetProperties
                If PropName = myPI.Name.ToString Then
                    ' Under Option Strict On, the Object from GetValue must be converted to
                    ' Boolean explicitly. The index argument is Nothing because BG properties are
                    ' not indexed.
                    Return CType(myPI.GetValue(Me, Nothing), Boolean)
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Usage: flags.SetPropertyValue("BG6") = True. The search uses Me.GetType, so a derived
    ''' instance exposes its extra properties here but not through the reader. Iteration continues
    ''' after a hit, yet each name occurs once among this class's own properties, so at most one
    ''' setter runs. An unmatched name leaves every flag as it was.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Boolean
        Set(ByVal value As Boolean)
            Dim myPI As PropertyInfo
            For Each myPI In Me.GetType.GetProperties
                If PropName = myPI.Name.ToString Then
                    myPI.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Each BG property simply wraps its field, and XmlAttributeAttribute makes it an attribute
    ''' bearing the property's name.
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
    ''' Booleans are value types, so the copy is fully independent. The assignment order (BG1, BG10
    ''' to BG13, then BG2 to BG9) does not matter because every setter writes only its own field.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom7BalanceGas
        Dim copy As New PreferenceGasCalculatorCalculatorCustom7BalanceGas()

        copy.BG1 = Me.BG1
        copy.BG10 = Me.BG10
        copy.BG11 = Me.BG11
        copy.BG12 = Me.BG12
        copy.BG13 = Me.BG13
        copy.BG2 = Me.BG2
        copy.BG3 = Me.BG3
        copy.BG4 = Me.BG4
        copy.BG5 = Me.BG5
        copy.BG6 = Me.BG6
        copy.BG7 = Me.BG7
        copy.BG8 = Me.BG8
        copy.BG9 = Me.BG9

        Return copy
    End Function

End Class

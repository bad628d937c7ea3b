' Holds thirteen Boolean flags, BG1 to BG13, that XmlSerializer reads and writes as attributes of
' a single element. Besides the typed properties, callers can read a flag by name through the
' default property GetPropertyValue and write one through SetPropertyValue. Both scan the class's
' public properties with reflection and match on the name string. Clone builds an independent copy
' by assigning every property in turn. The Double value classes use the same names BG1 to BG13, so
' one name string can address a flag here and a number there.
Option Explicit On
Option Strict On
Imports System.Reflection

''' <summary>
''' AnonymousType:=True means the type has no named schema type of its own, so it is written only as
''' the content of whichever element holds it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom6BalanceGas

    ''' <summary>
    ''' Each backing field starts False, so after deserialization any BG attribute absent from the
    ''' XML reads False.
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
    ''' Lets a caller write flags("BG7") to get BG7. The loop checks the properties of this declared
    ''' class and returns at the first one whose name equals PropName under =, so case handling
    ''' follows Option Compare. If nothing matches, including a null or empty name, the Get ends
    ''' without a Return and yields the Boolean default False, which looks the same as a stored
    ''' False.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Boolean
        Get
            Dim myPI As PropertyInfo
            For Each myPI In GetType(PreferenceGasCalculatorCalculatorCustom6BalanceGas).GetProperties
                If PropName = myPI.Name.ToString Then
                    ' Option Strict On forbids the implicit narrowing from Object, so CType
                    ' unboxes the result. Nothing is passed as the index list because the BG
                    ' properties take no arguments.
                    Return CType(myPI.GetValue(Me, Nothing), Boolean)
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Usage: flags.SetPropertyValue("BG2") = True. Unlike the reader, it takes Me.GetType, the
    ''' runtime type, so on a derived instance it also sees properties the subclass adds. The loop
    ''' keeps running after a match, but among this class's own properties each name occurs once, so
    ''' at most one setter runs. An unknown name changes nothing and raises no error.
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
    ''' Booleans are copied by value, so later edits to either instance never reach the other. The
    ''' assignment order (BG1, BG10 to BG13, then BG2 to BG9) has no effect because each setter
    ''' touches only its own field.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom6BalanceGas

        Dim copy As New PreferenceGasCalculatorCalculatorCustom6BalanceGas()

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

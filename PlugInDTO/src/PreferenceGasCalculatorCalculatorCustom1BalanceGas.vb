' Stores thirteen on/off flags, BG1 through BG13, as XML attributes and lets callers read or write
' any of them by name. Reads go through the default indexed property, so obj("BG4") returns the
' BG4 flag; writes go through SetPropertyValue, as in obj.SetPropertyValue("BG4") = True. Both
' walk the public properties with reflection, compare each name to the string given, and forward
' to the matching BGn accessor, which reads or writes its private field. Clone copies all thirteen
' flags into a new instance.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom1BalanceGas

    ''' <summary>
    ''' Each BGn field is False until a setter or the deserializer assigns it; Boolean maps to
    ''' xs:boolean, so the XML attribute must read true, false, 1 or 0.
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

#Region " Properites "

    ''' <summary>
    ''' Declared Default, so indexing the object with a property name calls this getter; every call
    ''' is a linear scan over all public properties.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
      Default Public Overloads ReadOnly Property GetPropertyValue(ByVal PropName As String) As Boolean
        Get
            ' The list comes from the declared class, not Me.GetType, so properties added by a
            ' subclass are never matched here.
            For Each prop As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom1BalanceGas).GetProperties()

                Dim sPropertyName As String = prop.Name.ToString
                ' With no matching name the loop ends without assigning GetPropertyValue, so the
                ' getter returns False, the Boolean default; obj("BG14") gives False, not an
                ' error.
                If PropName = sPropertyName Then

                    ' Assigning the function-name variable, not returning, lets the loop run to
                    ' its end; property names are unique, so at most one pass assigns, and a call
                    ' for "BG2" yields the BG2 flag.
                    GetPropertyValue = CBool(prop.GetValue(Me, New Object() {}))
                End If

            Next
        End Get

    End Property

    ''' <summary>
    ''' Unlike the getter, this searches Me.GetType, the runtime type, so a subclass's public
    ''' properties can also be reached by name.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Boolean
        Set(ByVal value As Boolean)

            For Each prop As System.Reflection.PropertyInfo In Me.GetType.GetProperties()

                Dim sPropertyName As String = prop.Name.ToString
                ' An unknown name matches nothing, and the call returns without change or error.
                If PropName = sPropertyName Then

                    ' SetValue boxes the Boolean and passes it to the matching property's setter,
                    ' which stores it in the BGn field; the last argument is Nothing because the
                    ' BGn properties take no index.
                    prop.SetValue(Me, value, Nothing)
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

#End Region

#Region " Methods "

    ''' <summary>
    ''' Every field is a Boolean value type, so the copy shares nothing with the source, and later
    ''' changes to either side stay separate.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom1BalanceGas
        Dim newClone As New PreferenceGasCalculatorCalculatorCustom1BalanceGas

        ' Value Objects
        newClone.BG1 = BG1
        newClone.BG2 = BG2
        newClone.BG3 = BG3
        newClone.BG4 = BG4
        newClone.BG5 = BG5
        newClone.BG6 = BG6
        newClone.BG7 = BG7
        newClone.BG8 = BG8
        newClone.BG9 = BG9
        newClone.BG10 = BG10
        newClone.BG11 = BG11
        newClone.BG12 = BG12
        newClone.BG13 = BG13

        Return newClone

    End Function
#End Region

End Class

' Stores thirteen Double readings named BG1 to BG13 as XML attributes and gives name-based access
' to them. Reading by index, as in obj("BG2"), runs a reflection scan for the property whose name
' equals the string and returns its value as a Double. SetPropertyValue runs the same kind of scan
' and writes through the matching property's setter. The BGn accessors are the only code that
' touches the fields, so both access paths and the serializer go through them. Clone copies all
' thirteen values into a fresh instance.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Reflection
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom1InspiratoryValue

    ''' <summary>
    ''' Unset fields hold 0.0, so after deserialization any BG attribute missing from the XML reads
    ''' as zero.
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
#Region " Properites "

    ''' <summary>
    ''' The Default modifier makes this the target of obj(name); each call walks the whole public
    ''' property list of this declared class, not of a subclass.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
 Default Public Overloads ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            For Each prop As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCalculatorCustom1InspiratoryValue).GetProperties()

                Dim sPropertyName As String = prop.Name.ToString
                ' The first exact match returns at once; if the loop ends with none, the getter
                ' returns 0.0, the Double default, so a name such as "BG20" cannot be told apart
                ' from a stored zero.
                If PropName = sPropertyName Then

                    ' GetValue hands back a boxed Object, and CDbl turns it into the Double the
                    ' getter returns; the empty Object array means the property takes no index.
                    Return CDbl(prop.GetValue(Me, New Object() {}))
                End If

            Next
        End Get

    End Property

    ''' <summary>
    ''' Looks in Me.GetType, the object's runtime type, so it can reach properties a subclass adds,
    ''' which the getter cannot.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)

            For Each prop As System.Reflection.PropertyInfo In Me.GetType.GetProperties()

                Dim sPropertyName As String = prop.Name.ToString
                ' A name with no match leaves the object unchanged, and no error is raised.
                If PropName = sPropertyName Then

                    ' SetValue boxes the Double and calls the matching setter, so
                    ' obj.SetPropertyValue("BG11") = 0.75 leaves BG11Field at 0.75; Nothing is
                    ' passed as the index because BGn takes none.
                    prop.SetValue(Me, value, Nothing)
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

#End Region
#Region " Methods "
    ''' <summary>
    ''' All thirteen fields are value types, so the copy is fully separate from the source once this
    ''' method returns.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom1InspiratoryValue
        Dim newClone As New PreferenceGasCalculatorCalculatorCustom1InspiratoryValue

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

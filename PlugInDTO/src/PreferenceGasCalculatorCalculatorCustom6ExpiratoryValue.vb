' Stores thirteen Double values under the names BG1 to BG13, which XmlSerializer writes as
' attributes of the Value element held by a PreferenceGasCalculatorCalculatorCustom6Expiratory.
' Callers can reach any entry by its name string: the default property reads through reflection,
' and SetPropertyValue writes the same way. Clone returns a copy whose numbers are independent of
' this instance.
Option Explicit On
Option Strict On
Imports System.Reflection
''' <summary>
''' AnonymousType:=True makes XmlSerializer treat this as an unnamed schema type that is emitted
''' only inside its parent element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom6ExpiratoryValue

    ''' <summary>
    ''' All thirteen fields start at 0.0, so an attribute missing from the XML leaves its entry at
    ''' 0.0.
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
    ''' Default property: values("BG3") returns BG3. It compares PropName with each property name of
    ''' this declared class using =, so case handling follows Option Compare, and it returns at the
    ''' first match. For a null, empty or unknown name no Return runs, and the Get yields the Double
    ''' default 0.0, which cannot be told apart from a stored zero.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim myPI As PropertyInfo
            For Each myPI In GetType(PreferenceGasCalculatorCalculatorCustom6ExpiratoryValue).GetProperties
                If PropName = myPI.Name.ToString Then
                    ' CType converts the boxed Object from GetValue back to Double, a conversion
                    ' that Option Strict On requires to be explicit.
                    Return CType(myPI.GetValue(Me, Nothing), Double)
                End If
            Next
        End Get
    End Property

    ''' <summary>
    ''' Example: after values.SetPropertyValue("BG5") = 2.5, values("BG5") returns 2.5. The lookup
    ''' uses the runtime type, so properties a derived class adds are reachable here but not through
    ''' the reader. A name that matches nothing is ignored without error.
    ''' </summary>
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            Dim myPI As PropertyInfo
            For Each myPI In Me.GetType.GetProperties
                If PropName = myPI.Name.ToString Then
                    myPI.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' XmlAttributeAttribute writes each number as an attribute named after its property, in
    ''' culture-independent XML number form.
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
    ''' Doubles are value types, so assigning each property gives the copy its own numbers, NaN and
    ''' infinities included. After the copy is made, changing either instance does not affect the
    ''' other.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom6ExpiratoryValue

        Dim copy As New PreferenceGasCalculatorCalculatorCustom6ExpiratoryValue()

        copy.BG1 = Me.BG1
        copy.BG2 = Me.BG2
        copy.BG3 = Me.BG3
        copy.BG4 = Me.BG4
        copy.BG5 = Me.BG5
        copy.BG6 = Me.BG6
        copy.BG7 = Me.BG7
        copy.BG8 = Me.BG8
        copy.BG9 = Me.BG9
        copy.BG10 = Me.BG10
        copy.BG11 = Me.BG11
        copy.BG12 = Me.BG12
        copy.BG13 = Me.BG13

        Return copy

    End Function

End Class

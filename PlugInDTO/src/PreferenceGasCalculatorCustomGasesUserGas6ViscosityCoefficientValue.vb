''' <summary>
''' Stores six Double values, CG1 to CG6, as XML attributes and lets callers read or write any of
''' them by name through two reflection-based parameterized properties. Both lookups scan every
''' public property of this type on each call, so adding or renaming a property changes which names
''' they accept.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
<System.SerializableAttribute()> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class PreferenceGasCalculatorCustomGasesUserGas6ViscosityCoefficientValue
    Inherits Object

    ''' <summary>
    ''' Each CG field starts at 0 and keeps that value when its attribute is absent from the XML.
    ''' </summary>
    Private CG1Field As Double

    Private CG2Field As Double

    Private CG3Field As Double

    Private CG4Field As Double

    Private CG5Field As Double

    Private CG6Field As Double

    '''<remarks/>
    <System.Runtime.CompilerServices.IndexerName("GetPropertyValue")> _
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            Dim Value As Double
            ' Compares each public property name with PropName using the VB = operator. If none
            ' matches, the getter ends without a Return and yields 0, so an unknown name reads the
            ' same as a stored zero. For example, after CG3 is set to 1.5, CG3 reads 1.5 and CG9
            ' reads 0.
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas6ViscosityCoefficientValue).GetProperties()
                Dim sPropName As String = pi.Name.ToString
                If PropName = sPropName Then
                    ' The Object from GetValue is converted to Double here. Naming either
                    ' parameterized property throws, because one needs an index and the other has
                    ' no getter.
                    Value = pi.GetValue(Me, New Object() {})
                    Return Value
                End If
            Next
        End Get
    End Property

    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            ' Sets only the property whose name matches. An unknown name is ignored without any
            ' error, so a misspelt name leaves all six values unchanged.
            For Each pi As System.Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas6ViscosityCoefficientValue).GetProperties()
                Dim sPropName As String = pi.Name.ToString
                If PropName = sPropName Then
                    pi.SetValue(Me, value, New Object() {})
                End If
            Next

        End Set
    End Property


    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set(ByVal value As Double)
            Me.CG1Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set(ByVal value As Double)
            Me.CG2Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set(ByVal value As Double)
            Me.CG3Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set(ByVal value As Double)
            Me.CG4Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set(ByVal value As Double)
            Me.CG5Field = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set(ByVal value As Double)
            Me.CG6Field = value
        End Set
    End Property
End Class

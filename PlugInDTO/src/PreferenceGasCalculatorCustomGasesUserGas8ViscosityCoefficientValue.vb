' Stores the six Double terms of the UserGas8 viscosity coefficient and lets callers read or write
' any one of them by its property name. Both name-based members loop over the properties that
' reflection reports. Each acts on the property whose Name equals the given string, so a caller
' can step through CG1 to CG6 by building the name, for example "CG" & i.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlType(AnonymousType:=true)>  _
Public Partial Class PreferenceGasCalculatorCustomGasesUserGas8ViscosityCoefficientValue
    
    Private CG1Field As Double
    
    Private CG2Field As Double
    
    Private CG3Field As Double
    
    Private CG4Field As Double
    
    Private CG5Field As Double
    
    Private CG6Field As Double
    
    <XmlAttribute> _
    Default Public Overloads ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
        Get
            ' Returns at the first match, so with CG3 = 1.5, obj("CG3") gives 1.5. A name that
            ' matches nothing, such as "CG7", falls out of the loop with no Return, and the
            ' property yields Double's default of 0 without any error.
            For Each aPropInfo As System.Reflection.PropertyInfo In _
          GetType(PreferenceGasCalculatorCustomGasesUserGas8ViscosityCoefficientValue).GetProperties
                Dim sPropName As String = aPropInfo.Name.ToString
                If PropName = sPropName Then
                    Return CDbl(aPropInfo.GetValue(Me, New Object() {}))
                End If
            Next
        End Get
    End Property
    
    Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
        Set(ByVal value As Double)
            ' Searches Me.GetType rather than the declared class, so on a derived instance it can
            ' also reach properties the derived class adds. A name that matches nothing leaves
            ' every field unchanged and raises no error.
            For Each aPropInfo As System.Reflection.PropertyInfo In _
              Me.GetType.GetProperties
                Dim sPropName As String = aPropInfo.Name.ToString
                If PropName = sPropName Then
                    aPropInfo.SetValue(Me, value, Nothing)
                End If
            Next
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property CG1() As Double
        Get
            Return Me.CG1Field
        End Get
        Set
            Me.CG1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property CG2() As Double
        Get
            Return Me.CG2Field
        End Get
        Set
            Me.CG2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property CG3() As Double
        Get
            Return Me.CG3Field
        End Get
        Set
            Me.CG3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property CG4() As Double
        Get
            Return Me.CG4Field
        End Get
        Set
            Me.CG4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property CG5() As Double
        Get
            Return Me.CG5Field
        End Get
        Set
            Me.CG5Field = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property CG6() As Double
        Get
            Return Me.CG6Field
        End Get
        Set
            Me.CG6Field = value
        End Set
    End Property
End Class

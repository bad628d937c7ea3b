' Holds one viscosity-intercept setting for a user-defined gas as XML-serializable data. The outer
' class keeps the setting's identifier, unit, display name, data type, digit counts and limits as
' XML attributes. It has no default, set or select values. The six Double numbers CG1 to CG6 sit
' in a separate Value class written as a child element. That Value class lets callers read and
' write each number by its property name through reflection.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization

<System.SerializableAttribute(),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
System.ComponentModel.DesignerCategoryAttribute("code"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas3ViscosityIntercept
  
  ''' <summary>
  ''' Written as a child element because it has no XmlAttribute marker. It is Nothing until a caller
  ''' or the deserializer assigns it.
  ''' </summary>
  Private valueField As PreferenceGasCalculatorCustomGasesUserGas3ViscosityInterceptValue
  
  Private paramIDField As String
  
  Private unitIDField As String
  
  Private displayNameField As String
  
  Private datatypeField As String
  
  ''' <summary>
  ''' Byte restricts both digit counts to 0 through 255. A larger or non-numeric attribute value
  ''' makes deserialization fail.
  ''' </summary>
  Private noOfIntegersField As Byte
  
  Private noofDecimalsField As Byte
  
  ''' <summary>
  ''' MaxValue and MinValue stay text, and no code here compares the CG numbers with them.
  ''' </summary>
  Private maxValueField As String
  
  Private minValueField As String
  
  '''<remarks/>
  Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas3ViscosityInterceptValue
    Get
      Return Me.valueField
    End Get
    Set
      Me.valueField = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property ParamID() As String
    Get
      Return Me.paramIDField
    End Get
    Set
      Me.paramIDField = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property UnitID() As String
    Get
      Return Me.unitIDField
    End Get
    Set
      Me.unitIDField = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property DisplayName() As String
    Get
      Return Me.displayNameField
    End Get
    Set
      Me.displayNameField = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property Datatype() As String
    Get
      Return Me.datatypeField
    End Get
    Set
      Me.datatypeField = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property NoOfIntegers() As Byte
    Get
      Return Me.noOfIntegersField
    End Get
    Set
      Me.noOfIntegersField = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property NoofDecimals() As Byte
    Get
      Return Me.noofDecimalsField
    End Get
    Set
      Me.noofDecimalsField = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property MaxValue() As String
    Get
      Return Me.maxValueField
    End Get
    Set
      Me.maxValueField = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property MinValue() As String
    Get
      Return Me.minValueField
    End Get
    Set
      Me.minValueField = value
    End Set
  End Property
End Class

'''<remarks/>
<System.SerializableAttribute(),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
System.ComponentModel.DesignerCategoryAttribute("code"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas3ViscosityInterceptValue
  
  Private CG1Field As Double
  
  Private CG2Field As Double
  
  Private CG3Field As Double
  
  Private CG4Field As Double
  
  Private CG5Field As Double
  
  Private CG6Field As Double
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property CG1() As Double
    Get
      Return Me.CG1Field
    End Get
    Set
      Me.CG1Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property CG2() As Double
    Get
      Return Me.CG2Field
    End Get
    Set
      Me.CG2Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property CG3() As Double
    Get
      Return Me.CG3Field
    End Get
    Set
      Me.CG3Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property CG4() As Double
    Get
      Return Me.CG4Field
    End Get
    Set
      Me.CG4Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property CG5() As Double
    Get
      Return Me.CG5Field
    End Get
    Set
      Me.CG5Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property CG6() As Double
    Get
      Return Me.CG6Field
    End Get
    Set
      Me.CG6Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
    Get
      'See if we are looking for a value
      Dim FoundItemValue As Double
      ' Walks the public properties of this class and returns the value of the one named PropName,
      ' unboxed to Double. With CG5 at 1.2, the call with "CG5" returns 1.2 at the fifth property
      ' checked. A name with no matching property returns 0, the same result as a property that
      ' really holds zero.
      For Each PropItem As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas3ViscosityInterceptValue).GetProperties()
        Dim ItemName As String = PropItem.Name.ToString

        If PropName = ItemName Then
          'Return the value of this property
          FoundItemValue = CType(PropItem.GetValue(Me, Nothing), Double)
          Return FoundItemValue
        End If

      Next

    End Get
  End Property

  ''' <summary>
  ''' Assigns value to the property named PropName. There is no Get, so reads by name go through the
  ''' default property above.
  ''' </summary>
  Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
    Set(ByVal value As Double)
      'Set the value of this item
      Dim ItemName As String
      ' Uses the runtime type here, while the getter uses the declared class. The two agree unless
      ' a subclass adds properties.
      For Each PropItem As Reflection.PropertyInfo In Me.GetType().GetProperties()
        ItemName = PropItem.Name.ToString
        If PropName = ItemName Then
          PropItem.SetValue(Me, value, Nothing)
          ' The first match ends the loop. An unknown PropName changes nothing and raises no
          ' error.
          Exit For
        End If
      Next

    End Set
  End Property
End Class

' Holds one viscosity-coefficient setting for a user-defined gas as XML-serializable data. The
' outer class carries the setting's description as XML attributes: identifier, unit, display name,
' default and set values, digit counts and limits. A separate Value class carries six Double
' numbers, CG1 to CG6. XmlSerializer fills both through their public read/write properties, so
' Value becomes a child element and every other property becomes an attribute of the same name.
' Callers can also read CG1 to CG6 by name through a reflection-based default property, and write
' them through a matching write-only property.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization

<System.SerializableAttribute(),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
System.ComponentModel.DesignerCategoryAttribute("code"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas3ViscosityCoefficient
  
  ''' <summary>
  ''' Value has no XmlAttribute marker, so it is written as a child element holding the CG
  ''' attributes. It stays Nothing until a caller or the deserializer sets it.
  ''' </summary>
  Private valueField As PreferenceGasCalculatorCustomGasesUserGas3ViscosityCoefficientValue
  
  Private paramIDField As String
  
  Private unitIDField As String
  
  Private displayNameField As String
  
  ''' <summary>
  ''' DefaultValue and SetValue are Decimal, so they keep their decimal digits exactly, unlike the
  ''' Double numbers held in Value.
  ''' </summary>
  Private defaultValueField As Decimal
  
  Private setValueField As Decimal
  
  ''' <summary>
  ''' Exposed as [Select], because Select is a Visual Basic keyword and must be bracketed. The XML
  ''' attribute name is still Select.
  ''' </summary>
  Private selectField As String
  
  Private datatypeField As String
  
  ''' <summary>
  ''' Byte holds only 0 through 255, so attribute text outside that range, or text that is not a
  ''' whole number, makes deserialization fail.
  ''' </summary>
  Private noOfIntegersField As Byte
  
  Private noofDecimalsField As Byte
  
  ''' <summary>
  ''' The limits are kept as text. Nothing in this class parses them or checks DefaultValue or
  ''' SetValue against them.
  ''' </summary>
  Private maxValueField As String
  
  Private minValueField As String
  
  '''<remarks/>
  Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas3ViscosityCoefficientValue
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
  Public Property DefaultValue() As Decimal
    Get
      Return Me.defaultValueField
    End Get
    Set
      Me.defaultValueField = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property SetValue() As Decimal
    Get
      Return Me.setValueField
    End Get
    Set
      Me.setValueField = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property [Select]() As String
    Get
      Return Me.selectField
    End Get
    Set
      Me.selectField = value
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
Public Class PreferenceGasCalculatorCustomGasesUserGas3ViscosityCoefficientValue
  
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
      ' Scans the public properties of this exact class for one whose name equals PropName, then
      ' unboxes its value to Double. For example, with CG3 set to 2.5, the loop passes CG1 and CG2
      ' and returns 2.5 at CG3. A name that matches nothing, such as "CG7", lets the loop end and
      ' the Get fall through, so it returns 0, the Double default, rather than raising an error.
      For Each PropItem As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas3ViscosityCoefficientValue).GetProperties()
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
  ''' The write side of the name lookup: value is assigned to the property named PropName. An
  ''' unknown name leaves the object unchanged and raises no error.
  ''' </summary>
  Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
    Set(ByVal value As Double)
      'Set the value of this item
      Dim ItemName As String
      ' Me.GetType() gives the runtime type, so in a derived class this loop also finds properties
      ' the subclass adds. The getter above looks only at this declared class.
      For Each PropItem As Reflection.PropertyInfo In Me.GetType().GetProperties()
        ItemName = PropItem.Name.ToString
        If PropName = ItemName Then
          PropItem.SetValue(Me, value, Nothing)
          ' Exit For stops at the first match. Names are unique within the type, so stopping only
          ' saves the rest of the scan.
          Exit For
        End If
      Next

    End Set
  End Property
End Class

' Models the fourth user-defined gas as XML-serializable data, with a copy operation for each
' branch. The root class groups four settings as child elements: gas type, molecular weight,
' viscosity coefficient and viscosity intercept. It also holds an identifier and a display name as
' attributes. Gas type carries a list of selectable values and thirteen text slots, BG1 to BG13.
' Molecular weight and the two viscosity value classes each hold six Double numbers, CG1 to CG6,
' reachable by property name through reflection. The root Clone calls Clone down the gas-type and
' molecular-weight branches, so those must be populated before any copy is taken.
Option Strict Off
Option Explicit On


<System.SerializableAttribute(),  _
System.ComponentModel.DesignerCategoryAttribute("code"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas4
  
  ''' <summary>
  ''' The four setting objects start as Nothing until deserialization or a caller fills them. Clone
  ''' dereferences GasType and MolecularWeight without any check.
  ''' </summary>
  Private gasTypeField As PreferenceGasCalculatorCustomGasesUserGas4GasType
  
  Private molecularWeightField As PreferenceGasCalculatorCustomGasesUserGas4MolecularWeight
  
  Private viscosityCoefficientField As PreferenceGasCalculatorCustomGasesUserGas4ViscosityCoefficient
  
  Private viscosityInterceptField As PreferenceGasCalculatorCustomGasesUserGas4ViscosityIntercept
  
  ''' <summary>
  ''' ParamID and DisplayName are the only members of this class written as XML attributes. The four
  ''' settings above are child elements.
  ''' </summary>
  Private paramIDField As String
  
  Private displayNameField As String
  
  '''<remarks/>
  Public Property GasType() As PreferenceGasCalculatorCustomGasesUserGas4GasType
    Get
      Return Me.gasTypeField
    End Get
    Set
      Me.gasTypeField = value
    End Set
  End Property
  
  '''<remarks/>
  Public Property MolecularWeight() As PreferenceGasCalculatorCustomGasesUserGas4MolecularWeight
    Get
      Return Me.molecularWeightField
    End Get
    Set
      Me.molecularWeightField = value
    End Set
  End Property
  
  '''<remarks/>
  Public Property ViscosityCoefficient() As PreferenceGasCalculatorCustomGasesUserGas4ViscosityCoefficient
    Get
      Return Me.viscosityCoefficientField
    End Get
    Set
      Me.viscosityCoefficientField = value
    End Set
  End Property
  
  '''<remarks/>
  Public Property ViscosityIntercept() As PreferenceGasCalculatorCustomGasesUserGas4ViscosityIntercept
    Get
      Return Me.viscosityInterceptField
    End Get
    Set
      Me.viscosityInterceptField = value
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
  Public Property DisplayName() As String
    Get
      Return Me.displayNameField
    End Get
    Set
      Me.displayNameField = value
    End Set
  End Property

  ''' <summary>
  ''' Builds a new record. The strings are shared, which is harmless because .NET strings are
  ''' immutable. Each child object is copied into a fresh instance, so replacing or editing a
  ''' child's scalar fields on the copy does not touch this record.
  ''' </summary>
  Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas4
    Dim newUserGas4 As New PreferenceGasCalculatorCustomGasesUserGas4
    newUserGas4.DisplayName = Me.DisplayName
    ' Throws NullReferenceException if GasType is Nothing. The copy gets a new GasType with a new
    ' ListValue array, but the entries in that array are the same objects as here.
    newUserGas4.GasType = Me.GasType.Clone
    ' Goes two levels deep, because MolecularWeight.Clone also clones its Value. Both
    ' MolecularWeight and its Value must therefore be set.
    newUserGas4.MolecularWeight = Me.MolecularWeight.Clone
    newUserGas4.ParamID = Me.ParamID
    ' These two are copied through an XML round trip, so the copy has its own viscosity objects
    ' and a change made through one does not show in the other.
    newUserGas4.ViscosityCoefficient = Preference.CopyOf(Me.ViscosityCoefficient)
    newUserGas4.ViscosityIntercept = Preference.CopyOf(Me.ViscosityIntercept)
    Return newUserGas4
  End Function
End Class

<System.SerializableAttribute(),  _
System.ComponentModel.DesignerCategoryAttribute("code"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas4GasType
  
  ''' <summary>
  ''' The XmlElement attribute on ListValue writes each entry as a repeated ListValue child directly
  ''' under this element, with no wrapping array element.
  ''' </summary>
  Private listValueField() As PreferenceGasCalculatorCustomGasesUserGas4GasTypeListValue
  
  Private paramIDField As String
  
  Private displayNameField As String
  
  ''' <summary>
  ''' BG1 to BG13 are thirteen separate text attributes. Clone copies them one by one, so adding
  ''' another slot also needs a line there.
  ''' </summary>
  Private bG1Field As String
  
  Private bG2Field As String
  
  Private bG3Field As String
  
  Private bG4Field As String
  
  Private bG5Field As String
  
  Private bG6Field As String
  
  Private bG7Field As String
  
  Private bG8Field As String
  
  Private bG9Field As String
  
  Private bG10Field As String
  
  Private bG11Field As String
  
  Private bG12Field As String
  
  Private bG13Field As String
  
  ''' <summary>
  ''' Select, Datatype and the digit and limit members are plain text attributes here. No code in
  ''' this class interprets them.
  ''' </summary>
  Private selectField As String
  
  Private datatypeField As String
  
  ''' <summary>
  ''' Unlike the Byte digit counts on MolecularWeight, these counts are held as text, so no range or
  ''' format check happens when they are read.
  ''' </summary>
  Private noOfIntegersField As String
  
  Private noofDecimalsField As String
  
  Private maxValueField As String
  
  Private minValueField As String
  
  ''' <summary>
  ''' Its value is copied by Clone like the other attributes. Its name differs from the usual
  ''' camel-case field pattern, but the XML attribute name comes from the property,
  ''' UserGas4NameLength.
  ''' </summary>
  Private UserGas4NameLengthField As String
  
  '''<remarks/>
  <System.Xml.Serialization.XmlElementAttribute("ListValue")>  _
  Public Property ListValue() As PreferenceGasCalculatorCustomGasesUserGas4GasTypeListValue()
    Get
      Return Me.listValueField
    End Get
    Set
      Me.listValueField = value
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
  Public Property BG1() As String
    Get
      Return Me.bG1Field
    End Get
    Set
      Me.bG1Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property BG2() As String
    Get
      Return Me.bG2Field
    End Get
    Set
      Me.bG2Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property BG3() As String
    Get
      Return Me.bG3Field
    End Get
    Set
      Me.bG3Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property BG4() As String
    Get
      Return Me.bG4Field
    End Get
    Set
      Me.bG4Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property BG5() As String
    Get
      Return Me.bG5Field
    End Get
    Set
      Me.bG5Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property BG6() As String
    Get
      Return Me.bG6Field
    End Get
    Set
      Me.bG6Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property BG7() As String
    Get
      Return Me.bG7Field
    End Get
    Set
      Me.bG7Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property BG8() As String
    Get
      Return Me.bG8Field
    End Get
    Set
      Me.bG8Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property BG9() As String
    Get
      Return Me.bG9Field
    End Get
    Set
      Me.bG9Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property BG10() As String
    Get
      Return Me.bG10Field
    End Get
    Set
      Me.bG10Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property BG11() As String
    Get
      Return Me.bG11Field
    End Get
    Set
      Me.bG11Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property BG12() As String
    Get
      Return Me.bG12Field
    End Get
    Set
      Me.bG12Field = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property BG13() As String
    Get
      Return Me.bG13Field
    End Get
    Set
      Me.bG13Field = value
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
  Public Property NoOfIntegers() As String
    Get
      Return Me.noOfIntegersField
    End Get
    Set
      Me.noOfIntegersField = value
    End Set
  End Property
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property NoofDecimals() As String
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
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property UserGas4NameLength() As String
    Get
      Return Me.UserGas4NameLengthField
    End Get
    Set
      Me.UserGas4NameLengthField = value
    End Set
  End Property

  <System.Xml.Serialization.XmlAttributeAttribute()> _
  Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As String
    Get
      'See if we are looking for a value
      Dim FoundItemValue As String = String.Empty
      ' Looks up a text property by name, but unlike the Double lookups it never stops early. It
      ' runs through every property, keeps the last match, and returns String.Empty when PropName
      ' matches nothing. For example, with BG4 set to "x", a call with "BG4" returns "x", while a
      ' call with "BG14" returns an empty string instead of failing.
      For Each PropItem As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas4GasType).GetProperties
        Dim ItemName As String = PropItem.Name.ToString

        If PropName = ItemName Then
          'Return the value of this property
          FoundItemValue = CType(PropItem.GetValue(Me, Nothing), String)
        End If
      Next
      Return FoundItemValue
    End Get
  End Property

  Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As String
    Set(ByVal value As String)
      'Set the value of this item
      Dim ItemName As String
      ' Writes value into the property named PropName. With no Exit For, the scan continues past
      ' the match. An unknown name changes nothing. Only String properties can take a value this
      ' way, because value is a String.
      For Each PropItem As Reflection.PropertyInfo In Me.GetType().GetProperties
        ItemName = PropItem.Name.ToString
        If PropName = ItemName Then
          PropItem.SetValue(Me, value, Nothing)
        End If
      Next
    End Set
  End Property

  ''' <summary>
  ''' Copies each attribute into a new instance field by field. A new attribute added to this class
  ''' needs its own line here, or the copy silently loses it.
  ''' </summary>
  Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas4GasType
    Dim newGasType As New PreferenceGasCalculatorCustomGasesUserGas4GasType
    newGasType.BG1 = BG1
    newGasType.BG10 = BG10
    newGasType.BG11 = BG11
    newGasType.BG12 = BG12
    newGasType.BG13 = BG13
    newGasType.BG2 = BG2
    newGasType.BG3 = BG3
    newGasType.BG4 = BG4
    newGasType.BG5 = BG5
    newGasType.BG6 = BG6
    newGasType.BG7 = BG7
    newGasType.BG8 = BG8
    newGasType.BG9 = BG9
    newGasType.Datatype = Datatype
    newGasType.DisplayName = DisplayName
    ' Array.Clone makes a new array of the same length, but its entries are the same ListValue
    ' objects. Editing an entry through the copy shows in the original, while adding or replacing
    ' entries in either array does not. ListValue must be set, or this line throws.
    newGasType.ListValue = CType(ListValue.Clone, PreferenceGasCalculatorCustomGasesUserGas4GasTypeListValue())
    newGasType.MaxValue = MaxValue
    newGasType.MinValue = MinValue
    newGasType.NoofDecimals = NoofDecimals
    newGasType.NoOfIntegers = NoOfIntegers
    newGasType.ParamID = ParamID
    ' After a dot, Select needs no brackets, but the bare read on the right still needs [Select]
    ' because it is a keyword there.
    newGasType.Select = [Select]
    newGasType.UserGas4NameLength = UserGas4NameLength
    Return newGasType
  End Function

End Class

''' <summary>
''' One selectable entry in the gas-type list: an identifier and the text shown for it, both written
''' as attributes.
''' </summary>
<System.SerializableAttribute(),  _
System.ComponentModel.DesignerCategoryAttribute("code"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas4GasTypeListValue
  
  Private listValueIDField As String
  
  Private displayNameField As String
  
  '''<remarks/>
  <System.Xml.Serialization.XmlAttributeAttribute()>  _
  Public Property ListValueID() As String
    Get
      Return Me.listValueIDField
    End Get
    Set
      Me.listValueIDField = value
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
End Class

<System.SerializableAttribute(),  _
System.ComponentModel.DesignerCategoryAttribute("code"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas4MolecularWeight
  
  ''' <summary>
  ''' A child element holding the six CG numbers. Clone copies it through its own Clone, so the copy
  ''' never shares this object.
  ''' </summary>
  Private valueField As PreferenceGasCalculatorCustomGasesUserGas4MolecularWeightValue
  
  Private paramIDField As String
  
  Private unitIDField As String
  
  Private displayNameField As String
  
  Private datatypeField As String
  
  ''' <summary>
  ''' Byte limits these counts to 0 through 255. Attribute text outside that range fails
  ''' deserialization.
  ''' </summary>
  Private noOfIntegersField As Byte
  
  Private noofDecimalsField As Byte
  
  Private maxValueField As String
  
  Private minValueField As String
  
  '''<remarks/>
  Public Property Value() As PreferenceGasCalculatorCustomGasesUserGas4MolecularWeightValue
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

  ''' <summary>
  ''' Copies each field into a new instance. Value must be set, because its Clone is called, and the
  ''' copy then gets its own Value instance.
  ''' </summary>
  Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas4MolecularWeight
    Dim newMW As New PreferenceGasCalculatorCustomGasesUserGas4MolecularWeight
    newMW.Datatype = Datatype
    newMW.DisplayName = DisplayName
    newMW.MaxValue = MaxValue
    newMW.MinValue = MinValue
    newMW.NoofDecimals = NoofDecimals
    newMW.NoOfIntegers = NoOfIntegers
    newMW.ParamID = ParamID
    newMW.UnitID = UnitID
    newMW.Value = Value.Clone
    Return newMW
  End Function
End Class

<System.SerializableAttribute(),  _
System.ComponentModel.DesignerCategoryAttribute("code"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas4MolecularWeightValue
  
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
      ' Returns the first property named PropName as a Double, or 0 when no name matches. For
      ' example, "CG6" returns the CG6 number, while "CG0" returns 0.
      For Each PropItem As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas4MolecularWeightValue).GetProperties()
        Dim ItemName As String = PropItem.Name.ToString

        If PropName = ItemName Then
          'Return the value of this property
          FoundItemValue = CType(PropItem.GetValue(Me, Nothing), Double)
          Return FoundItemValue
        End If

      Next

    End Get
  End Property

  Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
    Set(ByVal value As Double)
      'Set the value of this item
      Dim ItemName As String
      ' Looks in the declared class rather than Me.GetType(), and keeps scanning after a match
      ' because there is no Exit For. The result is the same because the names are unique.
      For Each PropItem As Reflection.PropertyInfo In GetType(PreferenceGasCalculatorCustomGasesUserGas4MolecularWeightValue).GetProperties()
        ItemName = PropItem.Name.ToString
        If PropName = ItemName Then
          PropItem.SetValue(Me, value, Nothing)
        End If
      Next

    End Set
  End Property

  ''' <summary>
  ''' All six fields are Doubles, which are value types, so these assignments copy the numbers and
  ''' the two objects are fully independent.
  ''' </summary>
  Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas4MolecularWeightValue
    Dim newMWV As New PreferenceGasCalculatorCustomGasesUserGas4MolecularWeightValue
    newMWV.CG1 = CG1
    newMWV.CG2 = CG2
    newMWV.CG3 = CG3
    newMWV.CG4 = CG4
    newMWV.CG5 = CG5
    newMWV.CG6 = CG6
    Return newMWV
  End Function
End Class

''' <summary>
''' Six Double numbers for the viscosity coefficient. Here a single default property handles lookup
''' by name in both directions, so callers can write obj("CG2") = 1.5 as well as read obj("CG2").
''' </summary>
<System.SerializableAttribute(),  _
System.ComponentModel.DesignerCategoryAttribute("code"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas4ViscosityCoefficientValue
  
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
  Default Public Property GetPropertyValue(ByVal PropName As String) As Double
    Get
      'See if we are looking for a value
      Dim FoundItemValue As Double
      ' Searches the runtime type for the named property and unboxes its value to Double. An
      ' unknown name lets the loop end and returns 0.
      For Each PropItem As Reflection.PropertyInfo In Me.GetType().GetProperties()
        Dim ItemName As String = PropItem.Name.ToString

        If PropName = ItemName Then
          'Return the value of this property
          FoundItemValue = CType(PropItem.GetValue(Me, Nothing), Double)
          Return FoundItemValue
        End If

      Next

    End Get

    Set(ByVal value As Double)
      'Set the value of this item
      Dim ItemName As String
      ' The setter half of the same default property. It writes value into the first property
      ' named PropName and then stops. An unknown name is ignored without an error.
      For Each PropItem As Reflection.PropertyInfo In Me.GetType().GetProperties()
        ItemName = PropItem.Name.ToString
        If PropName = ItemName Then
          PropItem.SetValue(Me, value, Nothing)
          Exit For
        End If
      Next

    End Set
  End Property

  ''' <summary>
  ''' Copies the six Doubles into a new instance, after which the two objects can change
  ''' independently.
  ''' </summary>
  Public Function Clone() As PreferenceGasCalculatorCustomGasesUserGas4ViscosityCoefficientValue
    Dim newVCV As New PreferenceGasCalculatorCustomGasesUserGas4ViscosityCoefficientValue
    newVCV.CG1 = CG1
    newVCV.CG2 = CG2
    newVCV.CG3 = CG3
    newVCV.CG4 = CG4
    newVCV.CG5 = CG5
    newVCV.CG6 = CG6
    Return newVCV
  End Function
End Class

''' <summary>
''' Same shape as the coefficient value class: six Doubles and a read/write default property keyed
''' by property name, with no Clone of its own.
''' </summary>
<System.SerializableAttribute(),  _
System.ComponentModel.DesignerCategoryAttribute("code"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true),  _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")>  _
Public Class PreferenceGasCalculatorCustomGasesUserGas4ViscosityInterceptValue
  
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
  Default Public Property GetPropertyValue(ByVal PropName As String) As Double
    Get
      'See if we are looking for a value
      Dim FoundItemValue As Double
      ' With CG1 at 0.8, obj("CG1") returns 0.8 on the first match. A name with no property, such
      ' as "CG9", returns 0 rather than raising an error.
      For Each PropItem As Reflection.PropertyInfo In Me.GetType().GetProperties()
        Dim ItemName As String = PropItem.Name.ToString

        If PropName = ItemName Then
          'Return the value of this property
          FoundItemValue = CType(PropItem.GetValue(Me, Nothing), Double)
          Return FoundItemValue
        End If

      Next

    End Get

    Set(ByVal value As Double)
      'Set the value of this item
      Dim ItemName As String
      ' Assigns to the first matching property and exits. Because value is already a Double,
      ' SetValue stores it into CG1 to CG6 without conversion.
      For Each PropItem As Reflection.PropertyInfo In Me.GetType().GetProperties()
        ItemName = PropItem.Name.ToString
        If PropName = ItemName Then
          PropItem.SetValue(Me, value, Nothing)
          Exit For
        End If
      Next

    End Set
  End Property
End Class

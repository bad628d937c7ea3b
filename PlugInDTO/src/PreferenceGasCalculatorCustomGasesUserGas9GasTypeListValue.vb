' One selectable entry of the UserGas9 gas-type list, serialized as a ListValue element with
' ListValueID and DisplayName as attributes. GasType.Clone shares these objects between copies
' instead of duplicating them, so changing one changes it for every holder.
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlType(AnonymousType:=true)>  _
Public Partial Class PreferenceGasCalculatorCustomGasesUserGas9GasTypeListValue
    
    Private listValueIDField As String
    
    Private displayNameField As String
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property ListValueID() As String
        Get
            Return Me.listValueIDField
        End Get
        Set
            Me.listValueIDField = value
        End Set
    End Property
    
    '''<remarks/>
    <XmlAttribute>  _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property
End Class

Imports System.Xml.Serialization

''' <summary>
''' One command description serialized by XmlSerializer. Every property is an XML attribute
''' named exactly like the property. It lists ten gas options, each held both as a String and as
''' a Byte Id attribute.
''' </summary>
<System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432")> _
Public Class DeviceSettingsSetGasTypeCmd

    ''' <summary>
    ''' Attribute order in the XML does not matter, so the field and property order here affects
    ''' nothing at runtime.
    ''' </summary>
    Private cmdField As String

    ''' <summary>
    ''' Length is a plain Byte that no setter recalculates from any other property. Whoever builds a
    ''' command must set it directly, and it is written as "0" if it was never set.
    ''' </summary>
    Private lengthField As Byte

    ''' <summary>
    ''' ParamID, like Cmd, stays Nothing when its attribute is absent and is then left out on
    ''' writing. An empty string is written as an empty attribute value and reads back as an empty
    ''' string, so Nothing and "" do not round-trip to the same thing.
    ''' </summary>
    Private paramIDField As String

    ''' <summary>
    ''' NACKDelay, ResponseDelay and the other Byte attributes hold 0 to 255. A value such as
    ''' 300 or non-numeric text makes deserialization fail, and an absent attribute reads as 0.
    ''' </summary>
    Private nACKDelayField As Byte

    ''' <summary>
    ''' Byte is a value type, and this class gives it no matching Specified flag or default value,
    ''' so XmlSerializer writes ResponseDelay on every serialization. A document that omitted it
    ''' reads as 0 and is written back with the attribute present as "0".
    ''' </summary>
    Private responseDelayField As Byte

    ''' <summary>
    ''' The ten String options run from GasTypeAir to GasTypeN2O. Each stays Nothing when its
    ''' attribute is missing and is not written while Nothing.
    ''' </summary>
    Private gasTypeAirField As String

    ''' <summary>
    ''' The String options accept any text, including an empty string. Nothing here checks a String
    ''' against its paired Id, so two options may hold the same text without complaint.
    ''' </summary>
    Private gasTypeO2Field As String

    Private gasTypeHelioxField As String

    Private gasTypeN2OBalO2Field As String

    Private gasTypeHeBalO2Field As String

    Private gasTypeN2BalO2Field As String

    Private gasTypeUserDefField As String

    Private gasTypeCO2Field As String

    Private gasTypeN2Field As String

    Private gasTypeN2OField As String

    ''' <summary>
    ''' GasTypeRec is the only gas String without a matching Id attribute.
    ''' </summary>
    Private gasTypeRecField As String

    ''' <summary>
    ''' The ten Id attributes pair by name with the ten String options above, in the same order.
    ''' The class does not enforce the pairing, so adding, removing or renaming a gas needs both
    ''' the String and the Id changed together.
    ''' </summary>
    Private gasTypeAirIdField As Byte

    ''' <summary>
    ''' Each Id is an independent Byte. Duplicates, such as GasTypeO2Id and GasTypeN2Id both set to
    ''' 3, deserialize and serialize without error because no code here compares them.
    ''' </summary>
    Private gasTypeO2IdField As Byte

    Private gasTypeHelioxIdField As Byte

    Private gasTypeN2OBalO2IdField As Byte

    Private gasTypeHeBalO2IdField As Byte

    Private gasTypeN2BalO2IdField As Byte

    Private gasTypeUserDefIdField As Byte

    Private gasTypeCO2IdField As Byte

    Private gasTypeN2IdField As Byte

    ''' <summary>
    ''' A caller cannot tell an explicit Id of 0 in the XML from an Id attribute that was missing,
    ''' since both leave the field at 0.
    ''' </summary>
    Private gasTypeN2OIdField As Byte

    ''' <summary>
    ''' WriteTimeOut is a Byte too, limited to 0 to 255.
    ''' </summary>
    Private writeTimeOutField As Byte

    ''' <summary>
    ''' Attribute names are matched case-sensitively, so an attribute spelled "cmd" does not fill
    ''' Cmd. XmlSerializer ignores such unknown attributes by default, and Cmd stays Nothing without
    ''' any error.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Cmd() As String
        Get
            Return Me.cmdField
        End Get
        Set(ByVal value As String)
            ' The setter stores the value as given, with no trimming or check, so Cmd accepts
            ' Nothing, an empty string or any text, and exactly what is set is what gets written.
            Me.cmdField = value
        End Set
    End Property

    ''' <summary>
    ''' Length is read and written as decimal text, so a value of 16 appears as Length="16". A
    ''' hexadecimal form such as "0x10" or a negative value such as "-1" makes deserialization fail.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Length() As Byte
        Get
            Return Me.lengthField
        End Get
        Set(ByVal value As Byte)
            Me.lengthField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ParamID() As String
        Get
            Return Me.paramIDField
        End Get
        Set(ByVal value As String)
            Me.paramIDField = value
        End Set
    End Property

    ''' <summary>
    ''' NACKDelay and ResponseDelay are kept in separate fields that nothing here orders or relates,
    ''' so either may be larger than the other and both may be 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property NACKDelay() As Byte
        Get
            Return Me.nACKDelayField
        End Get
        Set(ByVal value As Byte)
            Me.nACKDelayField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ResponseDelay() As Byte
        Get
            Return Me.responseDelayField
        End Get
        Set(ByVal value As Byte)
            Me.responseDelayField = value
        End Set
    End Property

    ''' <summary>
    ''' GasTypeAir pairs with GasTypeAirId further down. In the XML the two are tied together only
    ''' by their names, not by their declaration positions.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeAir() As String
        Get
            Return Me.gasTypeAirField
        End Get
        Set(ByVal value As String)
            Me.gasTypeAirField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeO2() As String
        Get
            Return Me.gasTypeO2Field
        End Get
        Set(ByVal value As String)
            Me.gasTypeO2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeHeliox() As String
        Get
            Return Me.gasTypeHelioxField
        End Get
        Set(ByVal value As String)
            Me.gasTypeHelioxField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeN2OBalO2() As String
        Get
            Return Me.gasTypeN2OBalO2Field
        End Get
        Set(ByVal value As String)
            Me.gasTypeN2OBalO2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeHeBalO2() As String
        Get
            Return Me.gasTypeHeBalO2Field
        End Get
        Set(ByVal value As String)
            Me.gasTypeHeBalO2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeN2BalO2() As String
        Get
            Return Me.gasTypeN2BalO2Field
        End Get
        Set(ByVal value As String)
            Me.gasTypeN2BalO2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeUserDef() As String
        Get
            Return Me.gasTypeUserDefField
        End Get
        Set(ByVal value As String)
            Me.gasTypeUserDefField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeCO2() As String
        Get
            Return Me.gasTypeCO2Field
        End Get
        Set(ByVal value As String)
            Me.gasTypeCO2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeN2() As String
        Get
            Return Me.gasTypeN2Field
        End Get
        Set(ByVal value As String)
            Me.gasTypeN2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeN2O() As String
        Get
            Return Me.gasTypeN2OField
        End Get
        Set(ByVal value As String)
            Me.gasTypeN2OField = value
        End Set
    End Property

    ''' <summary>
    ''' GasTypeRec has no Id, so any handling that pairs each gas String with an Id must treat
    ''' GasTypeRec separately rather than expect an eleventh Id.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeRec() As String
        Get
            Return Me.gasTypeRecField
        End Get
        Set(ByVal value As String)
            Me.gasTypeRecField = value
        End Set
    End Property

    ''' <summary>
    ''' Converting an Integer of 256 or more into a Byte for this setter raises an OverflowException
    ''' under the default integer overflow checks, before the setter runs. The field therefore never
    ''' holds a wrapped value from such a call.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeAirId() As Byte
        Get
            Return Me.gasTypeAirIdField
        End Get
        Set(ByVal value As Byte)
            Me.gasTypeAirIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeO2Id() As Byte
        Get
            Return Me.gasTypeO2IdField
        End Get
        Set(ByVal value As Byte)
            Me.gasTypeO2IdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeHelioxId() As Byte
        Get
            Return Me.gasTypeHelioxIdField
        End Get
        Set(ByVal value As Byte)
            Me.gasTypeHelioxIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeN2OBalO2Id() As Byte
        Get
            Return Me.gasTypeN2OBalO2IdField
        End Get
        Set(ByVal value As Byte)
            Me.gasTypeN2OBalO2IdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeHeBalO2Id() As Byte
        Get
            Return Me.gasTypeHeBalO2IdField
        End Get
        Set(ByVal value As Byte)
            Me.gasTypeHeBalO2IdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeN2BalO2Id() As Byte
        Get
            Return Me.gasTypeN2BalO2IdField
        End Get
        Set(ByVal value As Byte)
            Me.gasTypeN2BalO2IdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeUserDefId() As Byte
        Get
            Return Me.gasTypeUserDefIdField
        End Get
        Set(ByVal value As Byte)
            Me.gasTypeUserDefIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeCO2Id() As Byte
        Get
            Return Me.gasTypeCO2IdField
        End Get
        Set(ByVal value As Byte)
            Me.gasTypeCO2IdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeN2Id() As Byte
        Get
            Return Me.gasTypeN2IdField
        End Get
        Set(ByVal value As Byte)
            Me.gasTypeN2IdField = value
        End Set
    End Property

    ''' <summary>
    ''' GasTypeN2OId and GasTypeN2OBalO2Id differ only by the BalO2 part of their names. Each
    ''' accessor must read and write its own field, or the two gases would share one value.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeN2OId() As Byte
        Get
            Return Me.gasTypeN2OIdField
        End Get
        Set(ByVal value As Byte)
            Me.gasTypeN2OIdField = value
        End Set
    End Property

    ''' <summary>
    ''' WriteTimeOut shares the always-written behaviour of the other Byte attributes, so a timeout
    ''' above 255 cannot be carried by this class at all.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property WriteTimeOut() As Byte
        Get
            Return Me.writeTimeOutField
        End Get
        Set(ByVal value As Byte)
            ' No setter raises a change event or validates its input. A caller holding this object
            ' sees new values only by reading the properties again, and a bad value shows up only
            ' when serialized or used.
            Me.writeTimeOutField = value
        End Set
    End Property

End Class

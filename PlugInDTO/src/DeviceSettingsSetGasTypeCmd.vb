<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceSettingsSetGasTypeCmd

    ''' <summary>
    ''' Ten gas options are each declared twice: as a String from GasTypeAir to GasTypeN2O, and as a
    ''' Byte Id with the same stem. GasTypeRec is the only String here without an Id.
    ''' </summary>
    Private cmdField As String

    ''' <summary>
    ''' Length is stored on its own. No member here computes it from Cmd, ParamID or the gas fields,
    ''' so a caller that changes those values must set Length itself if it has to match them. As a
    ''' Byte it covers 0 to 255.
    ''' </summary>
    Private lengthField As Byte

    ''' <summary>
    ''' ParamID is kept as text rather than a number, so the serializer copies the attribute string
    ''' as it stands and does no numeric parsing or range check on it.
    ''' </summary>
    Private paramIDField As String

    ''' <summary>
    ''' NACKDelay, ResponseDelay and Commanddelay are three separate Byte values. Nothing in this
    ''' class relates them to each other or gives them a unit, and each stays 0 when its attribute
    ''' is absent.
    ''' </summary>
    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    ''' <summary>
    ''' N2OBalO2, HeBalO2 and N2BalO2 are attributes distinct from N2O, Heliox and N2. A misspelled
    ''' name in the XML leaves the intended property as Nothing instead of raising an error.
    ''' </summary>
    Private gasTypeAirField As String

    ''' <summary>
    ''' Each String gas field starts as Nothing. XmlSerializer leaves out an attribute whose String
    ''' property is Nothing, so an unset gas name drops out of the written XML instead of showing up
    ''' as an empty attribute.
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
    ''' GasTypeRec has no Byte counterpart, so it cannot be looked up through an Id.
    ''' </summary>
    Private gasTypeRecField As String

    ''' <summary>
    ''' Every Id is a Byte, so ids run from 0 to 255. An Id attribute missing from the XML reads as
    ''' 0, which can collide with a gas whose Id really is 0.
    ''' </summary>
    Private gasTypeAirIdField As Byte

    ''' <summary>
    ''' A String gas field and its Id field are separate storage. Setting GasTypeO2 does not touch
    ''' GasTypeO2Id, or the other way round, so the pair can disagree unless the caller keeps both
    ''' in step.
    ''' </summary>
    Private gasTypeO2IdField As Byte

    Private gasTypeHelioxIdField As Byte

    Private gasTypeN2OBalO2IdField As Byte

    Private gasTypeHeBalO2IdField As Byte

    Private gasTypeN2BalO2IdField As Byte

    ''' <summary>
    ''' The user-defined gas follows the same String and Id pattern as the fixed gases. Its Id is
    ''' also limited to 0 to 255.
    ''' </summary>
    Private gasTypeUserDefIdField As Byte

    Private gasTypeCO2IdField As Byte

    Private gasTypeN2IdField As Byte

    Private gasTypeN2OIdField As Byte

    ''' <summary>
    ''' Commanddelay is declared last, but XML attributes are matched by name and not by position,
    ''' so where it sits among the fields has no effect on reading.
    ''' </summary>
    Private commanddelayField As Byte

    ''' <summary>
    ''' XmlAttributeAttribute is given no name here, so each property is read and written as an
    ''' attribute named exactly like the property, compared case-sensitively. No member of this
    ''' class uses element content.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Cmd() As String
        Get
            ' The getters and setters do no validation or conversion, so whatever the serializer
            ' or a caller assigns is returned unchanged.
            Return Me.cmdField
        End Get
        Set(ByVal value As String)
            ' Cmd is kept exactly as given, and nothing in this class compares it with any
            ' expected command text, so the same object could carry any command string.
            Me.cmdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Length() As Byte
        Get
            ' On reading, the serializer parses a Byte attribute as an unsigned byte. Text such as
            ' 256, -1 or a non-numeric value makes deserialization fail with an
            ' InvalidOperationException; the value is never wrapped or truncated.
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

    ''' <summary>
    ''' GasTypeUserDef is handled exactly like the fixed gases. Its text is stored without being
    ''' checked against the other names, so two gas properties may hold the same string.
    ''' </summary>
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
    ''' GasTypeRec sits between the paired gas names and the Id block. It has no Id, so code that
    ''' walks the String and Id properties as pairs must handle it separately.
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
    ''' The Id properties have no Specified companion member. Every Id is therefore written on
    ''' serialization, as 0 if it was never set.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property GasTypeAirId() As Byte
        Get
            ' The Id properties follow the same order as the String properties, from Air through
            ' N2O. The n-th Id property therefore belongs to the n-th String property above, with
            ' GasTypeRec skipped.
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
    ''' GasTypeN2OId ends the Id run, and only Commanddelay follows it. The class maps 27 attributes
    ''' in all: five command fields, eleven gas names, ten Ids and Commanddelay.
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
    ''' The lowercase d in Commanddelay is part of the attribute name. A CommandDelay attribute
    ''' leaves this at 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Commanddelay() As Byte
        Get
            ' Commanddelay is a Byte, which can never be Nothing, and it has no Specified
            ' companion, so serialization always writes it, as 0 when it was never set.
            Return Me.commanddelayField
        End Get
        Set(ByVal value As Byte)
            Me.commanddelayField = value
        End Set
    End Property
End Class

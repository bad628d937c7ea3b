' Holds the attribute values of one XML command element for XmlSerializer, which binds each
' attribute to the same-named public property by name, in whatever order the attributes appear.
' Text members are kept as given and Byte members must parse into 0 to 255. The object stores
' values only: no member relates the CorrMode strings to the CorrMode Id bytes or checks either.
Imports System.Xml.Serialization

''' <summary>
''' The attributes mark the class as an inline, unnamed schema type, hidden from debugger stepping
''' and opened as code rather than in a designer.
''' </summary>
<System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432")> _
Public Class DeviceSettingsSetCorrectionModeCmd

    ''' <summary>
    ''' Declaring ParamID and the delays first does not change how XML is read, because each
    ''' attribute is matched by name, not by position.
    ''' </summary>
    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    Private cmdField As String

    Private lengthField As Byte

    Private corrModeATPField As String

    ''' <summary>
    ''' There are two STPD strings, CorrModeSTPD0 and CorrModeSTPD21, but only one CorrModeSTPDId
    ''' byte below. Nothing here decides which string that Id belongs with.
    ''' </summary>
    Private corrModeSTPD0Field As String

    Private corrModeBTPSField As String

    Private corrModeSTPD21Field As String

    Private corrModeRecField As String

    ''' <summary>
    ''' The Id fields are unsigned bytes, so CorrModeATPId="-1" or "300" makes deserialization
    ''' throw, while a missing attribute leaves 0.
    ''' </summary>
    Private corrModeATPIdField As Byte

    Private corrModeBTPSIdField As Byte

    Private corrModeSTPDIdField As Byte

    Private writeTimeOutField As Byte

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
    Public Property Cmd() As String
        Get
            Return Me.cmdField
        End Get
        Set(ByVal value As String)
            Me.cmdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Length() As Byte
        Get
            Return Me.lengthField
        End Get
        Set(ByVal value As Byte)
            Me.lengthField = value
        End Set
    End Property

    ''' <summary>
    ''' An empty attribute, CorrModeATP="", yields an empty string, while a missing attribute leaves
    ''' Nothing. Code reading this property sees those as different cases.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CorrModeATP() As String
        Get
            Return Me.corrModeATPField
        End Get
        Set(ByVal value As String)
            Me.corrModeATPField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CorrModeSTPD0() As String
        Get
            Return Me.corrModeSTPD0Field
        End Get
        Set(ByVal value As String)
            Me.corrModeSTPD0Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CorrModeBTPS() As String
        Get
            Return Me.corrModeBTPSField
        End Get
        Set(ByVal value As String)
            Me.corrModeBTPSField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CorrModeSTPD21() As String
        Get
            Return Me.corrModeSTPD21Field
        End Get
        Set(ByVal value As String)
            Me.corrModeSTPD21Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CorrModeRec() As String
        Get
            Return Me.corrModeRecField
        End Get
        Set(ByVal value As String)
            Me.corrModeRecField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CorrModeATPId() As Byte
        Get
            Return Me.corrModeATPIdField
        End Get
        Set(ByVal value As Byte)
            Me.corrModeATPIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CorrModeBTPSId() As Byte
        Get
            Return Me.corrModeBTPSIdField
        End Get
        Set(ByVal value As Byte)
            Me.corrModeBTPSIdField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property CorrModeSTPDId() As Byte
        Get
            Return Me.corrModeSTPDIdField
        End Get
        Set(ByVal value As Byte)
            Me.corrModeSTPDIdField = value
        End Set
    End Property

    ''' <summary>
    ''' The Byte default of 0 is written out whenever the object is serialized, even if never
    ''' assigned.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property WriteTimeOut() As Byte
        Get
            Return Me.writeTimeOutField
        End Get
        Set(ByVal value As Byte)
            Me.writeTimeOutField = value
        End Set
    End Property

End Class

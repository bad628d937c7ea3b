' Stores the attributes of one zero-mode command element as properties that XmlSerializer reads
' from and writes to XML, one private field per attribute. ZeroModeManual, ZeroModeAumatic and
' ZeroAll are Bytes, so their text must parse as 0 to 255. The seven other zero settings, plus
' ZeroModeRec, are Strings kept exactly as written. No accessor touches more than its own field,
' so values can be set in any order and are never cross-checked.
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceSettingsSetZeroModeCmd

    Private cmdField As String

    Private lengthField As Byte

    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    ''' <summary>
    ''' These three Byte attributes read 0 when absent, so an omitted ZeroAll looks the same as
    ''' ZeroAll="0".
    ''' </summary>
    Private zeroModeManualField As Byte

    ''' <summary>
    ''' The field and property keep the spelling Aumatic, and the XML attribute name follows it; a
    ''' document has to use that exact spelling for the value to be read.
    ''' </summary>
    Private zeroModeAumaticField As Byte

    Private zeroAllField As Byte

    ''' <summary>
    ''' The zero settings from ZeroVolumeSum to ZeroCalibrateOxygen are plain strings with no
    ''' parsing, so any text is accepted and a missing attribute leaves Nothing.
    ''' </summary>
    Private zeroVolumeSumField As String

    Private zeroLowPressureField As String

    Private zeroHighPressureField As String

    Private zeroFlowField As String

    Private zeroVolumeField As String

    Private zeroOxygenField As String

    Private zeroCalibrateOxygenField As String

    ''' <summary>
    ''' ZeroModeRec is kept as text and is not derived from the other zero fields.
    ''' </summary>
    Private zeroModeRecField As String

    Private commanddelayField As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Cmd() As String
        Get
            Return Me.cmdField
        End Get
        Set(ByVal value As String)
            Me.cmdField = value
        End Set
    End Property

    ''' <summary>
    ''' Length is declared second here, so in serialized output it follows Cmd and comes before
    ''' ParamID.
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
    ''' The mode Bytes are independent of one another; setting ZeroModeManual does not clear
    ''' ZeroModeAumatic or ZeroAll.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ZeroModeManual() As Byte
        Get
            Return Me.zeroModeManualField
        End Get
        Set(ByVal value As Byte)
            Me.zeroModeManualField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ZeroModeAumatic() As Byte
        Get
            Return Me.zeroModeAumaticField
        End Get
        Set(ByVal value As Byte)
            Me.zeroModeAumaticField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ZeroAll() As Byte
        Get
            Return Me.zeroAllField
        End Get
        Set(ByVal value As Byte)
            Me.zeroAllField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ZeroVolumeSum() As String
        Get
            Return Me.zeroVolumeSumField
        End Get
        Set(ByVal value As String)
            Me.zeroVolumeSumField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ZeroLowPressure() As String
        Get
            Return Me.zeroLowPressureField
        End Get
        Set(ByVal value As String)
            Me.zeroLowPressureField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ZeroHighPressure() As String
        Get
            Return Me.zeroHighPressureField
        End Get
        Set(ByVal value As String)
            Me.zeroHighPressureField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ZeroFlow() As String
        Get
            Return Me.zeroFlowField
        End Get
        Set(ByVal value As String)
            Me.zeroFlowField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ZeroVolume() As String
        Get
            Return Me.zeroVolumeField
        End Get
        Set(ByVal value As String)
            Me.zeroVolumeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ZeroOxygen() As String
        Get
            Return Me.zeroOxygenField
        End Get
        Set(ByVal value As String)
            Me.zeroOxygenField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ZeroCalibrateOxygen() As String
        Get
            Return Me.zeroCalibrateOxygenField
        End Get
        Set(ByVal value As String)
            Me.zeroCalibrateOxygenField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ZeroModeRec() As String
        Get
            Return Me.zeroModeRecField
        End Get
        Set(ByVal value As String)
            Me.zeroModeRecField = value
        End Set
    End Property

    ''' <summary>
    ''' Commanddelay shares the Byte limits of NACKDelay and ResponseDelay; a value such as "999"
    ''' stops deserialization of the whole element.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Commanddelay() As Byte
        Get
            Return Me.commanddelayField
        End Get
        Set(ByVal value As Byte)
            Me.commanddelayField = value
        End Set
    End Property
End Class

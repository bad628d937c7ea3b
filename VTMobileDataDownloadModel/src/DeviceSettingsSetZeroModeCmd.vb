' Holds the attribute values of one XML command element as mutable data for XmlSerializer. Each
' attribute binds by exact name to a public property that stores it in a private field. Three
' members are Byte values parsed as 0 to 255, and the Zero… items plus Cmd, ParamID and
' ZeroModeRec are strings kept verbatim. No member validates input or ties one value to another,
' so callers can set properties in any order and must apply their own checks.
Imports System.Xml.Serialization

''' <summary>
''' The class is an inline, unnamed schema type, with debugger stepping skipped and designers
''' opening it as code.
''' </summary>
<System.SerializableAttribute(), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.1432")> _
Public Class DeviceSettingsSetZeroModeCmd

    Private cmdField As String

    Private lengthField As Byte

    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    ''' <summary>
    ''' ZeroModeManual, ZeroModeAumatic and ZeroAll are bytes. A missing attribute leaves 0, and a
    ''' non-numeric or out-of-range value makes deserialization throw.
    ''' </summary>
    Private zeroModeManualField As Byte

    Private zeroModeAumaticField As Byte

    Private zeroAllField As Byte

    ''' <summary>
    ''' The string members from ZeroVolumeSum through ZeroCalibrateOxygen each read independently.
    ''' Any subset may be present, and absent ones stay Nothing and are omitted when written back.
    ''' </summary>
    Private zeroVolumeSumField As String

    Private zeroLowPressureField As String

    Private zeroHighPressureField As String

    Private zeroFlowField As String

    Private zeroVolumeField As String

    Private zeroOxygenField As String

    Private zeroCalibrateOxygenField As String

    Private zeroModeRecField As String

    Private writeTimeOutField As Byte

    ''' <summary>
    ''' Reading and writing both go through this property, so the attribute name is exactly "Cmd".
    ''' </summary>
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
    Public Property ZeroModeManual() As Byte
        Get
            Return Me.zeroModeManualField
        End Get
        Set(ByVal value As Byte)
            Me.zeroModeManualField = value
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute must use exactly the spelling ZeroModeAumatic. Any other spelling is
    ''' ignored as an unknown attribute, leaving this at 0.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ZeroModeAumatic() As Byte
        Get
            Return Me.zeroModeAumaticField
        End Get
        Set(ByVal value As Byte)
            Me.zeroModeAumaticField = value
        End Set
    End Property

    ''' <summary>
    ''' There is no link to the individual Zero… strings. Setting ZeroAll changes no other member.
    ''' </summary>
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

    ''' <summary>
    ''' ZeroOxygen and ZeroCalibrateOxygen are separate strings, and setting one does not affect the
    ''' other.
    ''' </summary>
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

    ''' <summary>
    ''' Empty text ("") and a missing attribute (Nothing) remain distinguishable here.
    ''' </summary>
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
    ''' This is written on every serialization, as "0" when left unset.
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

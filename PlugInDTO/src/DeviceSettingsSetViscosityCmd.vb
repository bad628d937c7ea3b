' Holds one viscosity command element as attribute-backed properties for XmlSerializer. The
' viscosity values and their companions stay as strings, and the delays and Length are parsed as
' unsigned bytes. Every getter returns its field unchanged and every setter overwrites it, so the
' object behaves as a passive record with no required order of calls.
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceSettingsSetViscosityCmd

    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    Private cmdField As String

    Private lengthField As Byte

    ''' <summary>
    ''' ViscInsp and ViscExp keep the exact attribute text; formatting such as trailing zeros
    ''' survives a round trip because no number conversion takes place.
    ''' </summary>
    Private viscInspField As String

    Private viscExpField As String

    ''' <summary>
    ''' Value1 and Value2 are stored independently; the class does not combine them with the
    ''' viscosity strings.
    ''' </summary>
    Private value1Field As String

    Private value2Field As String

    ''' <summary>
    ''' ViscosityRec is copied in and out without inspection.
    ''' </summary>
    Private viscosityRecField As String

    Private commanddelayField As Byte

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

    ''' <summary>
    ''' For Length, text like "10" parses to 10. Text outside the Byte range, or text that is not an
    ''' unsigned byte, makes the read fail with InvalidOperationException.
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
    Public Property ViscInsp() As String
        Get
            Return Me.viscInspField
        End Get
        Set(ByVal value As String)
            Me.viscInspField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscExp() As String
        Get
            Return Me.viscExpField
        End Get
        Set(ByVal value As String)
            Me.viscExpField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value1() As String
        Get
            Return Me.value1Field
        End Get
        Set(ByVal value As String)
            Me.value1Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value2() As String
        Get
            Return Me.value2Field
        End Get
        Set(ByVal value As String)
            Me.value2Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ViscosityRec() As String
        Get
            Return Me.viscosityRecField
        End Get
        Set(ByVal value As String)
            Me.viscosityRecField = value
        End Set
    End Property

    ''' <summary>
    ''' A missing Commanddelay attribute leaves 0, the field's starting value.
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

' Maps one correction-mode command element onto plain properties so that XmlSerializer can move it
' between XML attributes and objects, each attribute landing in its own private field. The String
' attributes keep their raw text, and the Byte attributes are parsed as unsigned bytes. No
' property influences any other, so callers may set them in any order, and a round trip returns
' what went in.
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Partial Public Class DeviceSettingsSetCorrectionModeCmd

    ''' <summary>
    ''' ParamID is declared before Cmd in this class, so its serialized attributes come out in that
    ''' order; parsing does not depend on the order of attributes.
    ''' </summary>
    Private paramIDField As String

    Private nACKDelayField As Byte

    Private responseDelayField As Byte

    Private cmdField As String

    Private lengthField As Byte

    ''' <summary>
    ''' There are four mode strings but only three Byte Id fields: CorrModeSTPDId stands alone
    ''' beside both CorrModeSTPD0 and CorrModeSTPD21, and the class ties none of these values
    ''' together.
    ''' </summary>
    Private corrModeATPField As String

    Private corrModeSTPD0Field As String

    Private corrModeBTPSField As String

    Private corrModeSTPD21Field As String

    ''' <summary>
    ''' CorrModeRec is held as plain text; no property here derives it from the mode fields or
    ''' checks it against them.
    ''' </summary>
    Private corrModeRecField As String

    Private corrModeATPIdField As Byte

    Private corrModeBTPSIdField As Byte

    Private corrModeSTPDIdField As Byte

    Private commanddelayField As Byte

    ''' <summary>
    ''' Each accessor passes its value straight through, so reading a property right after setting
    ''' it returns the same value, and the String properties accept Nothing.
    ''' </summary>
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
    ''' Length is not computed from the other attributes. Whatever the XML or a caller supplies is
    ''' stored as it is; for example, Length="7" yields 7 no matter how many attributes follow.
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

    ''' <summary>
    ''' The Id values must fit in a Byte; XmlSerializer rejects text such as "300" for them and
    ''' stops the whole read instead of keeping the other attributes.
    ''' </summary>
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
    ''' An absent Commanddelay attribute leaves 0 here, the same value an explicit Commanddelay="0"
    ''' produces.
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

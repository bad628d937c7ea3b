'''<remarks/>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="", IsNullable:=False), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038")> _
Public Class logInfo

    ''' <summary>
    ''' Held as a Byte, not a Boolean, so the logRequired attribute must be a number from 0 to 255
    ''' rather than true or false; if the attribute is absent, the value stays 0.
    ''' </summary>
    Private logRequiredField As Byte

    ''' <summary>
    ''' The fileSize attribute is parsed as an unsigned 32-bit value, so a negative or non-numeric
    ''' value makes deserialization fail.
    ''' </summary>
    Private fileSizeField As UInteger

    ''' <summary>
    ''' The backupSize attribute is limited to 0 through 255 by the Byte type; for example, a value
    ''' of 300 cannot be read.
    ''' </summary>
    Private backupSizeField As Byte

    ''' <summary>
    ''' Stays Nothing when the fileName attribute is missing from the XML.
    ''' </summary>
    Private fileNameField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property logRequired() As Byte
        Get
            Return Me.logRequiredField
        End Get
        Set(ByVal value As Byte)
            Me.logRequiredField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property fileSize() As UInteger
        Get
            Return Me.fileSizeField
        End Get
        Set(ByVal value As UInteger)
            Me.fileSizeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property backupSize() As Byte
        Get
            Return Me.backupSizeField
        End Get
        Set(ByVal value As Byte)
            Me.backupSizeField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property fileName() As String
        Get
            Return Me.fileNameField
        End Get
        Set(ByVal value As String)
            Me.fileNameField = value
        End Set
    End Property
End Class

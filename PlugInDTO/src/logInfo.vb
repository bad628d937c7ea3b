' Holds logging options as attributes of a root logInfo element that XmlSerializer reads and
' writes: whether logging is required, a file size, a backup size and a file name. The class only
' stores these values and has no copy or check logic.
Imports System.ComponentModel

<Serializable(), _
System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
DesignerCategory("code"), _
System.Diagnostics.DebuggerStepThrough()> _
Public Class logInfo

    ''' <summary>
    ''' logRequired is a Byte, not a Boolean, so the XML attribute must hold a number from 0 to 255.
    ''' Which values count as on is left to the code that reads it.
    ''' </summary>
    Private logRequiredField As Byte

    ''' <summary>
    ''' fileSize allows 0 through 4294967295, while backupSize, being a Byte, stops at 255.
    ''' </summary>
    Private fileSizeField As UInt32

    Private backupSizeField As Byte

    Private fileNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property logRequired() As Byte
        Get
            Return Me.logRequiredField
        End Get
        Set(ByVal value As Byte)
            Me.logRequiredField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property fileSize() As UInt32
        Get
            Return Me.fileSizeField
        End Get
        Set(ByVal value As UInt32)
            Me.fileSizeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property backupSize() As Byte
        Get
            Return Me.backupSizeField
        End Get
        Set(ByVal value As Byte)
            Me.backupSizeField = value
        End Set
    End Property

    ''' <summary>
    ''' fileName is plain text stored as given; a Nothing value is left out of the written XML.
    ''' </summary>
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

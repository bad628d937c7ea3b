' Carries a display name plus a current value and its minimum and maximum, each serialized as an
' XML attribute. Clone copies all four into a fresh instance.
Option Strict On
Imports System.ComponentModel


<Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
DesignerCategory("code"), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class LeakTestSamplingPeriodSeconds

    Private displayNameField As String

    ''' <summary>
    ''' Byte limits Value and both bounds to 0 through 255. Attribute text outside that range, such
    ''' as 300, makes XmlSerializer throw while reading.
    ''' </summary>
    Private valueField As Byte

    ''' <summary>
    ''' Each setter stores its number as given and the three are independent here, so a Value of 200
    ''' with bounds 1 and 60 is kept unchanged.
    ''' </summary>
    Private minimumValueField As Byte

    Private maximumValueField As Byte

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Value() As Byte
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As Byte)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MinimumValue() As Byte
        Get
            Return Me.minimumValueField
        End Get
        Set(ByVal value As Byte)
            Me.minimumValueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property MaximumValue() As Byte
        Get
            Return Me.maximumValueField
        End Get
        Set(ByVal value As Byte)
            Me.maximumValueField = value
        End Set
    End Property

    ''' <summary>
    ''' Members are copied one by one. Byte is a value type and String is immutable, so later
    ''' changes to either object never show in the other.
    ''' </summary>
    Public Function Clone() As LeakTestSamplingPeriodSeconds
        Dim ret As LeakTestSamplingPeriodSeconds
        ret = New LeakTestSamplingPeriodSeconds
        ret.DisplayName = Me.DisplayName
        ret.MaximumValue = Me.MaximumValue
        ret.MinimumValue = Me.MinimumValue
        ret.Value = Me.Value
        Return ret
    End Function
End Class

' Models one guide entry: a display name and help text as attributes, plus three button child
' elements, each with its own display name and Checked value. TestGuideSetting.Clone copies the
' strings and calls each button's Clone. The copy therefore owns new button objects instead of
' sharing the originals, so checking a button on the copy leaves the source untouched.
Option Strict On
Imports System.ComponentModel


''' <summary>
''' DebuggerStepThrough makes the debugger step over these accessors instead of stopping inside
''' them.
''' </summary>
<Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
DesignerCategory("code"), _
System.Diagnostics.DebuggerStepThrough()> _
Public Class TestGuideSetting

    Private skipButtonField As SkipButton

    Private nAButtonField As NAButton

    Private autoAdvaneButtonField As AutoAdvaneButton

    Private displayNameField As String

    Private helpTextField As String

    ''' <summary>
    ''' The three button properties carry no XML attribute marker, so XmlSerializer writes each as a
    ''' child element named after the property. A button left as Nothing is omitted from the output.
    ''' </summary>
    Public Property SkipButton() As SkipButton
        Get
            Return Me.skipButtonField
        End Get
        Set(ByVal value As SkipButton)
            Me.skipButtonField = value
        End Set
    End Property

    Public Property NAButton() As NAButton
        Get
            Return Me.nAButtonField
        End Get
        Set(ByVal value As NAButton)
            Me.nAButtonField = value
        End Set
    End Property

    Public Property AutoAdvaneButton() As AutoAdvaneButton
        Get
            Return Me.autoAdvaneButtonField
        End Get
        Set(ByVal value As AutoAdvaneButton)
            Me.autoAdvaneButtonField = value
        End Set
    End Property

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
    Public Property HelpText() As String
        Get
            Return Me.helpTextField
        End Get
        Set(ByVal value As String)
            Me.helpTextField = value
        End Set
    End Property

    ''' <summary>
    ''' All three buttons must be non-Nothing here, since each is dereferenced to call Clone.
    ''' DisplayName and HelpText may be Nothing and are copied as they are.
    ''' </summary>
    Public Function Clone() As TestGuideSetting
        Dim ret As TestGuideSetting
        ret = New TestGuideSetting
        ' The order of these copies does not matter, because each assignment touches a separate
        ' member of the new object.
        ret.AutoAdvaneButton = Me.AutoAdvaneButton.Clone
        ret.NAButton = Me.NAButton.Clone
        ret.SkipButton = Me.SkipButton.Clone
        ret.DisplayName = Me.DisplayName
        ret.HelpText = Me.HelpText
        Return ret
    End Function
End Class

''' <summary>
''' Has the same members and Clone logic as NAButton and AutoAdvaneButton. Because they are separate
''' classes, each TestGuideSetting property has its own type, and a change to one class does not
''' reach the others.
''' </summary>
<Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
DesignerCategory("code")> _
Public Class SkipButton

    Private displayNameField As String

    ''' <summary>
    ''' Checked is text, not a Boolean. Whatever the XML holds is stored and copied unparsed, so its
    ''' meaning is up to the code reading it.
    ''' </summary>
    Private checkedField As String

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
    Public Property Checked() As String
        Get
            Return Me.checkedField
        End Get
        Set(ByVal value As String)
            Me.checkedField = value
        End Set
    End Property

    ''' <summary>
    ''' Both members are strings, so the new button starts with the same text. Reassigning either
    ''' member on one object later leaves the other unchanged.
    ''' </summary>
    Public Function Clone() As SkipButton
        Dim ret As New SkipButton
        ret.Checked = Me.Checked
        ret.DisplayName = Me.DisplayName
        Return ret
    End Function
End Class

<Serializable(), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Diagnostics.DebuggerStepThrough(), _
DesignerCategory("code")> _
Public Class NAButton

    Private displayNameField As String

    Private checkedField As String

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
    Public Property Checked() As String
        Get
            Return Me.checkedField
        End Get
        Set(ByVal value As String)
            Me.checkedField = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a separate NAButton, so TestGuideSetting.Clone gives its copy a button that can be
    ''' edited without touching the source.
    ''' </summary>
    Public Function Clone() As NAButton
        Dim ret As New NAButton
        ret.Checked = Me.Checked
        ret.DisplayName = Me.DisplayName
        Return ret
    End Function
End Class

<Serializable(), _
System.Diagnostics.DebuggerStepThrough(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
DesignerCategory("code")> _
Public Class AutoAdvaneButton

    Private displayNameField As String

    Private checkedField As String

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
    Public Property Checked() As String
        Get
            Return Me.checkedField
        End Get
        Set(ByVal value As String)
            Me.checkedField = value
        End Set
    End Property

    ''' <summary>
    ''' Copies Checked and DisplayName into a new AutoAdvaneButton, which TestGuideSetting.Clone
    ''' assigns to its copy's AutoAdvaneButton property.
    ''' </summary>
    Public Function Clone() As AutoAdvaneButton
        Dim ret As New AutoAdvaneButton
        ret.Checked = Me.Checked
        ret.DisplayName = Me.DisplayName
        Return ret
    End Function
End Class

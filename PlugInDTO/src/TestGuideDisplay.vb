''' <summary>
''' Describes a test-guide display as an XML-serializable tree: a root TestGuideDisplay element
''' holds a display name, child elements for the device under test, comments, waveform and help,
''' untyped test-info, menu-bar and test-result content, and loose text. Most child classes carry a
''' single DisplayName attribute, so the XML largely supplies display names for parts of the guide.
''' A toolbar of ten single-attribute entry classes hangs off the root but is reachable only through
''' the ITestGuide interface. None of the classes holds behaviour beyond storing values.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=False), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class TestGuideDisplay
    Implements ITestGuide

    ''' <summary>
    ''' Typed as Object, like menubarField and testResultsField, so XmlSerializer maps their content
    ''' onto no class of this file; a caller has to inspect the runtime type before use.
    ''' </summary>
    Private testInfoField As Object
    Private deviceUnderTestField As TestGuideDisplayDeviceUnderTest
    Private commentsField As TestGuideDisplayComments
    Private waveformField As TestGuideDisplayWaveform
    Private helpField As TestGuideDisplayHelp
    ''' <summary>
    ''' Capitalised unlike its siblings and, with no public property of its own, exposed only
    ''' through the private ITestGuide implementation below.
    ''' </summary>
    Private ToolBarField As TestGuideDisplayToolBar
    Private menubarField As Object
    Private testResultsField As Object
    ''' <summary>
    ''' Filled from the root element's own text through the XmlText property Text; an array because
    ''' text can occur in several runs between child elements.
    ''' </summary>
    Private textField() As String
    Private DisplayNameField As String

    ''' <summary>
    ''' The root element's DisplayName attribute; the child classes each keep their own separate
    ''' DisplayName on their own elements.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set(ByVal value As String)
            Me.DisplayNameField = value
        End Set
    End Property

    Public Property TestInfo() As Object
        Get
            Return Me.testInfoField
        End Get
        Set(ByVal value As Object)
            Me.testInfoField = value
        End Set
    End Property

    ''' <summary>
    ''' Child objects stay Nothing until set; XmlSerializer omits a child whose property is Nothing
    ''' and leaves the property Nothing when the element is absent from the input.
    ''' </summary>
    Public Property DeviceUnderTest() As TestGuideDisplayDeviceUnderTest
        Get
            Return Me.deviceUnderTestField
        End Get
        Set(ByVal value As TestGuideDisplayDeviceUnderTest)
            Me.deviceUnderTestField = value
        End Set
    End Property

    Public Property Comments() As TestGuideDisplayComments
        Get
            Return Me.commentsField
        End Get
        Set(ByVal value As TestGuideDisplayComments)
            Me.commentsField = value
        End Set
    End Property

    Public Property Waveform() As TestGuideDisplayWaveform
        Get
            Return Me.waveformField
        End Get
        Set(ByVal value As TestGuideDisplayWaveform)
            Me.waveformField = value
        End Set
    End Property

    Public Property Help() As TestGuideDisplayHelp
        Get
            Return Me.helpField
        End Get
        Set(ByVal value As TestGuideDisplayHelp)
            Me.helpField = value
        End Set
    End Property

    Public Property Menubar() As Object
        Get
            Return Me.menubarField
        End Get
        Set(ByVal value As Object)
            Me.menubarField = value
        End Set
    End Property

    Public Property TestResults() As Object
        Get
            Return Me.testResultsField
        End Get
        Set(ByVal value As Object)
            Me.testResultsField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlText maps loose text inside the root element to this array, collecting the text nodes in
    ''' document order.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Text() As String()
        Get
            Return Me.textField
        End Get
        Set(ByVal value As String())
            Me.textField = value
        End Set
    End Property

#Region "ITestGuide Members"

    ''' <summary>
    ''' Private explicit implementation: code must hold an ITestGuide reference to reach the
    ''' toolbar, and because XmlSerializer handles only public members, the toolbar is neither
    ''' written to nor read from XML.
    ''' </summary>
    Private Property ITestGuide_ToolBarField() As TestGuideDisplayToolBar Implements ITestGuide.ToolBarField
        Get
            Return Me.ToolBarField
        End Get
        Set(ByVal value As TestGuideDisplayToolBar)
            Me.ToolBarField = value
        End Set
    End Property

#End Region
End Class

''' <summary>
''' DebuggerStepThrough makes the debugger step over these accessors rather than into them; this
''' class wraps only the device-under-test element's attribute.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class TestGuideDisplayDeviceUnderTest

    Private displaynameField As String

    ''' <summary>
    ''' XML names are case-sensitive, so this attribute is read only when spelled Displayname; an
    ''' element carrying DisplayName instead leaves the property Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Displayname() As String
        Get
            Return Me.displaynameField
        End Get
        Set(ByVal value As String)
            Me.displaynameField = value
        End Set
    End Property
End Class

''' <summary>
''' Same single-attribute shape as the device-under-test class, but its attribute is spelled
''' DisplayName.
''' </summary>
<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class TestGuideDisplayComments

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class TestGuideDisplayWaveform

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")> _
Public Class TestGuideDisplayHelp

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

''' <summary>
''' Toolbar container: each entry has its own class, so each element gets its own anonymous XML type
''' while XmlSerializer names the element after the property.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class TestGuideDisplayToolBar

    ''' <summary>
    ''' Each field stays Nothing until its element is read; an entry missing from the XML stays
    ''' Nothing, so readers must check it before using DisplayName.
    ''' </summary>
    Private stopField As TestGuideDisplayToolBarStop
    Private previousField As TestGuideDisplayToolBarPrevious
    Private abortField As TestGuideDisplayToolBarAbort
    Private startField As TestGuideDisplayToolBarStart
    Private nextField As TestGuideDisplayToolBarNext
    Private naField As TestGuideDisplayToolBarNA
    Private skipField As TestGuideDisplayToolBarSkip
    Private pauseField As TestGuideDisplayToolBarPause
    Private toolsField As TestGuideDisplayToolBarTools
    Private testStatusField As TestGuideDisplayToolBarTestStatus

    ''' <summary>
    ''' Stop and Next are bracketed because they are Visual Basic keywords; their XML elements are
    ''' still named Stop and Next.
    ''' </summary>
    Public Property [Stop]() As TestGuideDisplayToolBarStop
        Get
            Return Me.stopField
        End Get
        Set(ByVal value As TestGuideDisplayToolBarStop)
            Me.stopField = value
        End Set
    End Property

    Public Property Previous() As TestGuideDisplayToolBarPrevious
        Get
            Return Me.previousField
        End Get
        Set(ByVal value As TestGuideDisplayToolBarPrevious)
            Me.previousField = value
        End Set
    End Property

    Public Property Abort() As TestGuideDisplayToolBarAbort
        Get
            Return Me.abortField
        End Get
        Set(ByVal value As TestGuideDisplayToolBarAbort)
            Me.abortField = value
        End Set
    End Property

    Public Property Start() As TestGuideDisplayToolBarStart
        Get
            Return Me.startField
        End Get
        Set(ByVal value As TestGuideDisplayToolBarStart)
            Me.startField = value
        End Set
    End Property

    Public Property [Next]() As TestGuideDisplayToolBarNext
        Get
            Return Me.nextField
        End Get
        Set(ByVal value As TestGuideDisplayToolBarNext)
            Me.nextField = value
        End Set
    End Property

    Public Property NA() As TestGuideDisplayToolBarNA
        Get
            Return Me.naField
        End Get
        Set(ByVal value As TestGuideDisplayToolBarNA)
            Me.naField = value
        End Set
    End Property

    Public Property Skip() As TestGuideDisplayToolBarSkip
        Get
            Return Me.skipField
        End Get
        Set(ByVal value As TestGuideDisplayToolBarSkip)
            Me.skipField = value
        End Set
    End Property

    Public Property Pause() As TestGuideDisplayToolBarPause
        Get
            Return Me.pauseField
        End Get
        Set(ByVal value As TestGuideDisplayToolBarPause)
            Me.pauseField = value
        End Set
    End Property

    Public Property Tools() As TestGuideDisplayToolBarTools
        Get
            Return Me.toolsField
        End Get
        Set(ByVal value As TestGuideDisplayToolBarTools)
            Me.toolsField = value
        End Set
    End Property

    Public Property TestStatus() As TestGuideDisplayToolBarTestStatus
        Get
            Return Me.testStatusField
        End Get
        Set(ByVal value As TestGuideDisplayToolBarTestStatus)
            Me.testStatusField = value
        End Set
    End Property
End Class

''' <summary>
''' Each toolbar entry class from here on holds one DisplayName attribute and nothing else.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class TestGuideDisplayToolBarStop

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class TestGuideDisplayToolBarPrevious

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class TestGuideDisplayToolBarAbort

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class TestGuideDisplayToolBarStart

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42")> _
Public Class TestGuideDisplayToolBarNext

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

''' <summary>
''' Backs the NA toolbar entry; the element is named NA after the property.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class TestGuideDisplayToolBarNA

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class TestGuideDisplayToolBarSkip

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class TestGuideDisplayToolBarPause

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class TestGuideDisplayToolBarTools

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

''' <summary>
''' Last toolbar entry; same shape as the others, one DisplayName attribute.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class TestGuideDisplayToolBarTestStatus

    Private displayNameField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property
End Class

' Gathers the test-guide options: three button objects written as child elements, plus DisplayName
' and HelpText attributes. Each button holds a label and a Checked text flag. Clone deep-copies
' whichever buttons are present, so the copy's buttons can be edited without touching the
' original's.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization


<GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
SerializableAttribute(), _
DesignerCategoryAttribute("code"), _
XmlTypeAttribute(AnonymousType:=True)> _
Public Class ContinuousFlowTestTestGuideSetting
    ''' <summary>
    ''' This property and the next two button properties have no XmlAttributeAttribute, so each
    ''' serializes as a child element. Any of them may be Nothing when absent.
    ''' </summary>
    Private skipButtonField As ContinuousFlowTestTestGuideSettingSkipButton

    Private nAButtonField As ContinuousFlowTestTestGuideSettingNAButton

    Private autoAdvaneButtonField As ContinuousFlowTestTestGuideSettingAutoAdvaneButton

    Private displayNameField As String

    Private helpTextField As String

    Public Property SkipButton() As ContinuousFlowTestTestGuideSettingSkipButton
        Get
            Return Me.skipButtonField
        End Get
        Set(ByVal value As ContinuousFlowTestTestGuideSettingSkipButton)
            Me.skipButtonField = value
        End Set
    End Property

    Public Property NAButton() As ContinuousFlowTestTestGuideSettingNAButton
        Get
            Return Me.nAButtonField
        End Get
        Set(ByVal value As ContinuousFlowTestTestGuideSettingNAButton)
            Me.nAButtonField = value
        End Set
    End Property

    Public Property AutoAdvaneButton() As ContinuousFlowTestTestGuideSettingAutoAdvaneButton
        Get
            Return Me.autoAdvaneButtonField
        End Get
        Set(ByVal value As ContinuousFlowTestTestGuideSettingAutoAdvaneButton)
            Me.autoAdvaneButtonField = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set(ByVal value As String)
            Me.displayNameField = value
        End Set
    End Property

    <XmlAttributeAttribute()> _
    Public Property HelpText() As String
        Get
            Return Me.helpTextField
        End Get
        Set(ByVal value As String)
            Me.helpTextField = value
        End Set
    End Property
    ''' <summary>
    ''' The three buttons are deep-copied; a button that is Nothing stays Nothing in the copy.
    ''' DisplayName and HelpText are immutable strings, so
    ''' sharing them is enough.
    ''' </summary>
    Public Function Clone() As ContinuousFlowTestTestGuideSetting
        Dim CloneObj As New ContinuousFlowTestTestGuideSetting
        ' The If operator evaluates only the branch it returns, so Clone is never called on a
        ' button that is Nothing.
        CloneObj.AutoAdvaneButton = If(Me.AutoAdvaneButton Is Nothing, Nothing, Me.AutoAdvaneButton.Clone)
        CloneObj.NAButton = If(Me.NAButton Is Nothing, Nothing, Me.NAButton.Clone)
        CloneObj.SkipButton = If(Me.SkipButton Is Nothing, Nothing, Me.SkipButton.Clone)
        CloneObj.DisplayName = DisplayName
        CloneObj.HelpText = HelpText
        Return CloneObj
    End Function
End Class

' Presents one plug-in test's configuration and live results through the IMeasurement interface.
' Initialize must be called first. It stores the result object and the test ID, then casts the
' configuration object to whichever of three detail types that ID selects. Description, Key,
' LimitKey and Unit branch on the same ID to read from the stored detail object, so the ID and the
' object passed in must agree. Status is kept here and changes only through SetStatus, while value
' reads the current reading from the stored results.
Option Strict On
Imports System.Diagnostics.CodeAnalysis
Imports System
Imports AnsurTypeLib
Imports PlugInDTO


Public Class MeasurementData
    Implements IMeasurement
    ''' <summary>
    ''' Not assigned anywhere in this class, so PresetValue returns Nothing unless this field is
    ''' filled.
    ''' </summary>
    Dim _objMeasurement As IMeasurement
    ''' <summary>
    ''' Save returns this element as it is, and nothing in this class assigns it.
    ''' </summary>
    Dim _objXMLElement As IXmlElement
    ''' <summary>
    ''' Holds the last value passed to SetStatus; before any call it holds the enum's default value.
    ''' </summary>
    Dim resultStatus As EResultStatus
    Dim fullBreath As FullBreathParameterDetails
    Dim leakObject As ParameterDetails
    Dim continuousflowObject As ContinuousFlowTestParameterSettingParameterDetails
    ''' <summary>
    ''' Set by Initialize; value reads Current from it without a null check, so value must not be
    ''' read before Initialize.
    ''' </summary>
    Dim resultData As TestGuideResults
    ''' <summary>
    ''' Chooses which of the three detail fields the read-only properties consult.
    ''' </summary>
    Dim ID As Long

    Public Property FullBreathObject() As FullBreathParameterDetails
        Get
            Return fullBreath
        End Get
        Set(ByVal Value As FullBreathParameterDetails)
            fullBreath = Value
        End Set
    End Property

    Public Property LeakTestObject() As ParameterDetails
        Get
            Return leakObject
        End Get
        Set(ByVal Value As ParameterDetails)
            leakObject = Value
        End Set
    End Property

    Public Property ContinuousFlowTestObject() As ContinuousFlowTestParameterSettingParameterDetails
        Get
            Return continuousflowObject
        End Get
        Set(ByVal Value As ContinuousFlowTestParameterSettingParameterDetails)
            continuousflowObject = Value
        End Set
    End Property

    Public Property TestId() As Long
        Get
            Return ID
        End Get

        Set(ByVal Value As Long)
            ID = Value
        End Set
    End Property

    Public ReadOnly Property Description() As String Implements IMeasurement.Description
        Get
            ' The ID is checked against the three constants in order. An ID matching none gives an
            ' empty string. A matching ID whose detail object was never set throws
            ' NullReferenceException.
            If TestId = Common.PlugInConstants.FullBreadthParameterTestId Then
                Return FullBreathObject.DisplayName
            ElseIf TestId = Common.PlugInConstants.LeakTestId Then
                Return LeakTestObject.DisplayName
            ElseIf TestId = Common.PlugInConstants.ContinuosFlowTestId Then
                Return ContinuousFlowTestObject.DisplayName
            End If
            Return ""
        End Get
    End Property

    <Obsolete("This property don't used in plugin condition")> _
    Public ReadOnly Property Flags() As String Implements IMeasurement.Flags
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property Key() As String Implements IMeasurement.Key
        Get
            ' Uses the same branching as Description, but an unmatched ID gives Nothing rather
            ' than an empty string.
            If TestId = Common.PlugInConstants.FullBreadthParameterTestId Then
                Return FullBreathObject.KeyName
            ElseIf TestId = Common.PlugInConstants.LeakTestId Then
                Return LeakTestObject.KeyName
            ElseIf TestId = Common.PlugInConstants.ContinuosFlowTestId Then
                Return ContinuousFlowTestObject.KeyName
            End If
            Return Nothing
    End Get
    End Property

    Public ReadOnly Property LimitKey() As String Implements IMeasurement.LimitKey
        Get
            ' Returns the same KeyName as Key and differs only in giving an empty string for an
            ' unmatched ID.
            If TestId = Common.PlugInConstants.FullBreadthParameterTestId Then
                Return FullBreathObject.KeyName
            ElseIf TestId = Common.PlugInConstants.LeakTestId Then
                Return LeakTestObject.KeyName
            ElseIf TestId = Common.PlugInConstants.ContinuosFlowTestId Then
                Return ContinuousFlowTestObject.KeyName
            End If
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Does nothing: configuration and results come in through Initialize, not from XML.
    ''' </summary>
    Public Sub Load(ByVal ixeIn As IXmlElement, ByVal iprLog As IProgress) Implements IMeasurement.Load

    End Sub

    ''' <summary>
    ''' No report row comes from this class; the report is written from the result's own measurements.
    ''' </summary>
    Public Function CreateReportBody(ByVal iarReport As IAnsurReport) As String Implements IMeasurement.CreateReportBody
        Return Nothing
    End Function

    Public ReadOnly Property PresetValue() As Object Implements IMeasurement.PresetValue
        Get
            ' Delegates to the wrapped measurement when one exists.
            If _objMeasurement Is Nothing Then Return Nothing
            Return _objMeasurement.PresetValue
        End Get
    End Property
    Public Function Save(ByVal ixdOwner As IXmlDocument) As IXmlElement Implements IMeasurement.Save
        ' The owner document is ignored; no new element is built from it.
        Return _objXMLElement
    End Function
    Public ReadOnly Property Status() As EResultStatus Implements IMeasurement.Status
        Get
            Return resultStatus
        End Get
    End Property
    Public ReadOnly Property ToolTipText() As String Implements IMeasurement.ToolTipText
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property Unit() As String Implements IMeasurement.Unit
        Get
            ' Takes the unit from the selected detail object's UnitSelected, with an empty string
            ' for an unmatched ID.
            If TestId = Common.PlugInConstants.FullBreadthParameterTestId Then
                Return FullBreathObject.UnitSelected
            ElseIf TestId = Common.PlugInConstants.LeakTestId Then
                Return LeakTestObject.UnitSelected
            ElseIf TestId = Common.PlugInConstants.ContinuosFlowTestId Then
                Return ContinuousFlowTestObject.UnitSelected
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property value() As Object Implements IMeasurement.value
        Get
            Return resultData.Current
        End Get
    End Property

    Public ReadOnly Property ValueFormat() As String Implements IMeasurement.ValueFormat
        Get
            ' Formats values to three decimal places, so 1.5 is shown as 1.500.
            Return "0.000"
        End Get
    End Property

    Public ReadOnly Property ValueType() As EResultValueType Implements IMeasurement.ValueType
        Get
            Return EResultValueType.rvtVariant 'as calculated pressure can be double or short 
        End Get

    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' For example, if testid equals LeakTestId, configObject is cast to ParameterDetails and
    ''' stored in LeakTestObject, and the other two detail fields stay as they were. A wrong object
    ''' type throws InvalidCastException. An unmatched ID stores only the results and the ID.
    ''' </summary>
    Public Sub Initialize(ByVal configObject As Object, ByVal resultObject As Object, ByVal testid As Long)


        resultData = CType(resultObject, TestGuideResults)
        ' Me is required here because VB names are case-insensitive, so the parameter testid hides
        ' the property TestId.
        Me.TestId = testid
        If testid = Common.PlugInConstants.FullBreadthParameterTestId Then
            FullBreathObject = CType(configObject, FullBreathParameterDetails)
        ElseIf testid = Common.PlugInConstants.LeakTestId Then
            LeakTestObject = CType(configObject, ParameterDetails)
        ElseIf testid = Common.PlugInConstants.ContinuosFlowTestId Then
            ContinuousFlowTestObject = CType(configObject, ContinuousFlowTestParameterSettingParameterDetails)
        End If
    End Sub

    Public Sub SetStatus(ByVal updateStatus As EResultStatus) Implements IMeasurement.SetStatus
        resultStatus = updateStatus
    End Sub


    ''' <summary>
    ''' Always reports True, and the setter discards whatever is assigned.
    ''' </summary>
    Public Property ValueChanged() As Boolean Implements IMeasurement.ValueChanged
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property
End Class

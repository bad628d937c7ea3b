' Wraps an ansurCore.CTestElement and exposes it as an ITestElement, forwarding nearly every
' interface member to that inner element while holding presenter-side test entities (full breath,
' leak, continuous flow, preference) and many shared flags used across a test sequence. The inner
' element must be assigned through TestElement before any forwarded member is used. Clone builds a
' new presenter, hands it fresh entity copies taken from the configuration presenter, and then has
' the new presenter swap its inner element for a clone of this one. Load picks one of three paths
' from the incoming XML node, preparing a CTestSetup and a result object before delegating. Each
' implemented interface method logs the stack trace with LogError and rethrows the same exception.
#Region "Import NameSpace"
Imports AnsurTypeLib
Imports System.Runtime.InteropServices
Imports PlugInBO
Imports PlugInPresenter
Imports PlugInDTO
Imports PlugInView
Imports System.ComponentModel
Imports DeviceAccess
Imports Graph

#End Region
#Region "AnsurPresenter"
Partial Public Class TestElementPresenter
    Implements AnsurTypeLib.ITestElement
    Private GDrawMaxMinAvg() As DrawMaxMinAvg
    ''' <summary>
    ''' Backing element for every ITestElement property and method here, so reading any of them
    ''' before this is set raises a NullReferenceException.
    ''' </summary>
    Dim ansurTestElementObject As ansurCore.CTestElement
    Dim fullBreathEntity As IFullBreathParameterTest
    Dim leakTestEntity As ILeakTest
    Dim continuousFlowTestEntity As IContinuousFlowTest
#Region "Variable And Property"
    Dim iscSelectedCounter As Integer
    Dim LimitValuesWithStandards As KeyValuePair(Of Object, String)
    ''' <summary>
    ''' Shared, so one list is seen by every presenter instance rather than one list per test
    ''' element.
    ''' </summary>
    Public Shared LImitValuesList As List(Of KeyValuePair(Of Object, String)) = New List(Of KeyValuePair(Of Object, String))
    Dim enableTrendGraph, showpreviousData As Boolean
    Dim mtiId As Integer
    Dim deviceConnected, deviceFirmware, deviceSerialNo As String
    Dim countTrendOccurence As Double
    Dim localAvg As Double
    Dim parameterUnitName As String
    Dim unitConverterObj As Common.UnitConverter
    ''' <summary>
    ''' These four shared fields back the shared properties below, so a value written through one
    ''' presenter is visible to all others.
    ''' </summary>
    Public Shared bGraphValues As Boolean
    Public Shared bDeviceSetting As Boolean
    Public Shared graphValues As PlugInDTO.GraphValues
    Public Shared deviceSettings As PlugInDTO.DeviceSettings
    Dim globalInstrumentDataObject As IMTIData
    Public Shared IsDragged As Boolean
#End Region

    Private testGuideObj As TestGuideResults
    Private deviceCommunicationObj As DeviceCommunication
    Private testGuideResultsListObj As List(Of TestGuideResults)
    Private testGuideListObj As List(Of TestGuideResults)
    Private totalParameters As List(Of TestGuideResults)
    Private preferenceObj As Preference
    Private paramValue As Double
    Private ParamCollection As Collection
    Private KeyCollection As List(Of String)
    Private frameLagCount As Integer
    Private WithEvents frmTestGuide As TestGuideScreen '22/11/10
    Private stopTest, discardResult As Boolean
    Private updateResults As Boolean
    Private ihour As Integer
    Private iMin As Integer
    Private iSec As Integer
    Private miscLimitsObj As IStandardColl
    Private iTestDuration As Integer
    Private mesurementListObj As Object
    Private querySetParentTrue As Boolean
    ''' <summary>
    ''' Receives the newest presenter built by Clone through BETestElement, so the source keeps a
    ''' reference to its latest copy.
    ''' </summary>
    Private testElementObj As TestElementPresenter 'Testelement object
    Private configDataObj As ConfigPresenter 'Configuration Object
    Private resultObj As ResultPresenter
    Private gasSettingsObj As GasSettingsPresenter
    ''' <summary>
    ''' Rebuilt by Load on the VTM download and ResultItem paths, holding the standards copied from
    ''' the inner element's limits.
    ''' </summary>
    Private testSetUpObj As ITestSetup
    Dim resultCheck As Boolean
#Region "Additional variables"
    Private discardResults As Boolean
    Private updateResultTrue As Boolean
    ''<summary>
    'Get/Set the property of PreferenceEntity interface
    ''</summary>
    Private IPreferenceEntityObject As PlugInDTO.IPreference
    Private dataServiceObject As PlugInBO.DataService
    ''<summary>
    'Get/Set the Instance of ParameterUnits
    ''</summary>
    Dim parameterunitsObj As ParameterUnits
    Dim parameterDetailslist As List(Of ParameterUnits)
    Dim commonClassObject As Common.PlugInConstants
    Private iSecondsElapsed As Integer
#End Region
    Private cplParamsList As BEParameterList
    Private cplVT305ParamList As BEParameterList
    ''' <summary>
    ''' Shared and cleared at the start of both Clone and Load, and set to True only on Load's VTM
    ''' download path, so it reflects the last Load or Clone made by any instance.
    ''' </summary>
    Public Shared IsVTMDataDownload As Boolean

    '17/10/10
    Private WithEvents deviceConfigurationObj As DeviceConfiguration
    Private LowValue As String
    Private HighValue As String
    Private trendBreadthInterval As Integer
#Region "Test Sequence Changes"
    ''' <summary>
    ''' These shared sequence fields are reset by Initialize, so initializing any one element
    ''' restarts the counters for all instances.
    ''' </summary>
    Public Shared testCount As Integer 'current test number
    Public Shared PreviousClick As Boolean 'is previous button is clicked
    Public Shared totalTestCount As Integer 'total number of tests
    Public Shared testdragged As Integer
    Public startCheck As Boolean
#End Region
#Region "Trend Related"
    Private trendInterval As Integer 'tick intervals of trend timer
#End Region
#Region "Check flags"
    Private isTestNAStarted As Boolean
    Private iCorrectionModeForVT305 As Integer
    Private isTestSkipStarted As Boolean
    Private isTestAborted As Boolean
    '13/1/11
    Public Shared NextClicked As Boolean
#End Region

#Region "26/4/11"
    Private isTrendOccured As Boolean
    Private trendCounter As Double
#End Region

#Region "Save default value in config if user has changed anything"
    Private DefaultKeyName As String
    Private defaultFlag As Boolean
#End Region


#Region "Draw Trend graph"
    'drawTrend() :: Spiroxpert only as these variables are also used in Presenter layer
    Private rMinDraw As List(Of Double)
    Private rMaxDraw As List(Of Double)
    'Date : 19.12.2017 Add following two variable Reason : Add Trend Occurence BreathToStack
    Private samplingTrendPerform As Boolean
    Private noOfBreathTrendPerform As Boolean
#End Region
    Private Titestsetup As ITestSetup

    ''' <summary>
    ''' The setter swaps the wrapped element without calling Terminate on the old one, unlike
    ''' CopyCloneData.
    ''' </summary>
    Public Property TestElement() As ansurCore.CTestElement
        Get
            Return Me.ansurTestElementObject
        End Get
        Set(ByVal value As ansurCore.CTestElement)
            Me.ansurTestElementObject = value
        End Set
    End Property

    ''' <summary>
    ''' Clone assigns the new presenter here before filling it, so this holds it even if a later
    ''' step throws.
    ''' </summary>
    Public Property BETestElement() As TestElementPresenter
        Get
            Return Me.testElementObj
        End Get
        Set(ByVal value As TestElementPresenter)
            testElementObj = value
        End Set
    End Property

    ''<summary>
    'Get/Set the property of PreferenceEntity interface
    ''</summary>
    Public Property PreferenceEntity() As IPreference
        Get
            Return Me.IPreferenceEntityObject
        End Get
        Set(ByVal value As IPreference)
            Me.IPreferenceEntityObject = value
        End Set
    End Property

    ''<summary>
    'Get the abstract entity FullBreathParameterTest
    ''</summary>
    Public Property FullBreathObject() As IFullBreathParameterTest
        Get
            Return Me.fullBreathEntity
        End Get
        Set(ByVal value As IFullBreathParameterTest)
            Me.fullBreathEntity = value
        End Set
    End Property
    ''<summary>
    'Get the abstract entity LeakTest
    ''</summary>
    Public Property LeakTestObject() As ILeakTest
        Get
            Return Me.leakTestEntity
        End Get
        Set(ByVal value As ILeakTest)
            Me.leakTestEntity = value
        End Set
    End Property
    ''<summary>
    'Get the abstract entity ContinuousFlowTest
    ''</summary>
    Public Property ContinuousFlowTestObject() As IContinuousFlowTest
        Get
            Return Me.continuousFlowTestEntity
        End Get
        Set(ByVal value As IContinuousFlowTest)
            Me.continuousFlowTestEntity = value
        End Set
    End Property

    Public Property ElapsedTime() As Integer
        Get
            Return iSecondsElapsed
        End Get
        Set(ByVal value As Integer)
            iSecondsElapsed = value
        End Set
    End Property

    ''' <summary>
    ''' Shared accessors over the shared fields above, so reads and writes are not tied to any
    ''' particular instance.
    ''' </summary>
    Public Shared Property DeviceSettingsData() As PlugInDTO.DeviceSettings
        Get
            Return deviceSettings
        End Get
        Set(ByVal value As PlugInDTO.DeviceSettings)
            deviceSettings = value
        End Set
    End Property

    Public Shared Property GraphValuesData() As PlugInDTO.GraphValues
        Get
            Return graphValues
        End Get
        Set(ByVal value As PlugInDTO.GraphValues)
            graphValues = value
        End Set
    End Property

    Public Shared Property IsDeviceSettingsFinished() As Boolean
        Get
            Return bDeviceSetting
        End Get
        Set(ByVal value As Boolean)
            bDeviceSetting = value
        End Set
    End Property

    Public Shared Property IsGraphValuesFinished() As Boolean
        Get
            Return bGraphValues
        End Get
        Set(ByVal value As Boolean)
            bGraphValues = value
        End Set
    End Property

    ''' <summary>
    ''' Forwarded to the inner element; the result is whatever that element currently holds,
    ''' including Nothing after Load's VTM download path clears it.
    ''' </summary>
    Public ReadOnly Property Configuration() As AnsurTypeLib.IConfigData Implements AnsurTypeLib.ITestElement.Configuration
        Get
            Return ansurTestElementObject.Configuration
        End Get
    End Property

    Public ReadOnly Property Filter() As AnsurTypeLib.IElementFilter Implements AnsurTypeLib.ITestElement.Filter
        Get
            Return ansurTestElementObject.Filter
        End Get
    End Property

    Public Property ID() As Integer Implements AnsurTypeLib.ITestElement.ID
        Get
            Return ansurTestElementObject.ID
        End Get
        Set(ByVal value As Integer)
            ansurTestElementObject.ID = value
        End Set
    End Property

    Public ReadOnly Property Info() As AnsurTypeLib.IElementInfo Implements AnsurTypeLib.ITestElement.Info
        Get
            Return ansurTestElementObject.Info
        End Get
    End Property

    Public ReadOnly Property Limits() As AnsurTypeLib.ILimitData Implements AnsurTypeLib.ITestElement.Limits
        Get
            Return ansurTestElementObject.Limits
        End Get
    End Property

    ''' <summary>
    ''' Both accessors pass straight through, so the parent link lives only in the inner element and
    ''' is not kept by this presenter.
    ''' </summary>
    Public Property Parent() As AnsurTypeLib.ITestElement Implements AnsurTypeLib.ITestElement.Parent
        Get
            Return ansurTestElementObject.Parent
        End Get
        Set(ByVal value As AnsurTypeLib.ITestElement)
            ansurTestElementObject.Parent = value
        End Set
    End Property

    Public ReadOnly Property PlugInID() As String Implements AnsurTypeLib.ITestElement.PlugInID
        Get
            Return ansurTestElementObject.PlugInID
        End Get
    End Property

    Public ReadOnly Property Result() As AnsurTypeLib.IResultData Implements AnsurTypeLib.ITestElement.Result
        Get
            Return ansurTestElementObject.Result
        End Get
    End Property

    Public ReadOnly Property TestID() As Integer Implements AnsurTypeLib.ITestElement.TestID
        Get
            Return ansurTestElementObject.TestID
        End Get
    End Property

    ''' <summary>
    ''' Clones only the inner COM element, returning a bare element rather than a presenter;
    ''' CopyCloneData calls this on the source presenter.
    ''' </summary>
    Private Function CloneSuperClass() As AnsurTypeLib.ITestElement
        Try
            Return ansurTestElementObject.Clone()
        Catch comEx As COMException
            LogError("Exception when object is cloned.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when object is cloned.", ex.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Called on a freshly built clone with the source as argument: it releases the clone's own
    ''' inner element, takes a copy of the source's inner element, and rebinds that copy's
    ''' configuration and limit presenters to the clone.
    ''' </summary>
    Private Sub CopyCloneData(ByVal objTestElement As TestElementPresenter)
        Try
            ' Terminate runs before the reference is dropped so the old inner element is shut down
            ' explicitly rather than left for collection.
            ansurTestElementObject.Terminate()
            ansurTestElementObject = Nothing
            ansurTestElementObject = CType(objTestElement.CloneSuperClass(), ansurCore.CTestElement)
            ' Without these Initialize calls the copied configuration and limits would still point
            ' at the source presenter; the casts throw InvalidCastException if the copy does not
            ' hold ConfigPresenter and LimitPresenter objects.
            CType(ansurTestElementObject.Configuration, ConfigPresenter).Initialize(Me)
            CType(ansurTestElementObject.Limits, LimitPresenter).Initialize(Me)
        Catch comEx As COMException
            LogError("Exception when object is cloned.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when object is cloned.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' For each of the three test entities: if this presenter already holds one, both this
    ''' presenter and the clone get separate fresh copies from the configuration presenter, so this
    ''' presenter's own copy is replaced too; if not, only the clone gets a copy, and only when the
    ''' configuration has one.
    ''' </summary>
    Private Function Clone() As AnsurTypeLib.ITestElement Implements AnsurTypeLib.ITestElement.Clone
        Dim configObj As ConfigPresenter
        Dim testElementClone As TestElementPresenter
        Try
            IsVTMDataDownload = False
            testElementClone = New TestElementPresenter()
            configObj = CType(Configuration, ConfigPresenter)
            BETestElement = testElementClone
            If Not FullBreathObject Is Nothing Then
                FullBreathObject = configObj.FullBreathObject.clone()
                testElementClone.FullBreathObject = configObj.FullBreathObject.clone()
            ElseIf Not configObj.FullBreathObject Is Nothing Then
                testElementClone.FullBreathObject = configObj.FullBreathObject.clone()
            End If
            If Not LeakTestObject Is Nothing Then
                LeakTestObject = configObj.LeakTestObject.Clone()
                testElementClone.LeakTestObject = configObj.LeakTestObject.Clone()
            ElseIf Not configObj.LeakTestObject Is Nothing Then
                testElementClone.LeakTestObject = configObj.LeakTestObject.Clone()
            End If
            If Not ContinuousFlowTestObject Is Nothing Then
                ContinuousFlowTestObject = configObj.ContinuousFlowTestObject.Clone()
                testElementClone.ContinuousFlowTestObject = configObj.ContinuousFlowTestObject.Clone()
            ElseIf Not configObj.ContinuousFlowTestObject Is Nothing Then
                testElementClone.ContinuousFlowTestObject = configObj.ContinuousFlowTestObject.Clone()
            End If
            ' Preference follows a different rule: the clone copies this presenter's own
            ' preference when present, otherwise the configuration's PreferenceObject, and this
            ' presenter's value is left unchanged.
            If Not PreferenceEntity Is Nothing Then
                testElementClone.PreferenceEntity = PreferenceEntity.Clone()
            ElseIf Not configObj.PreferenceObject Is Nothing Then
                testElementClone.PreferenceEntity = configObj.PreferenceObject.Clone()
            End If
            ' Runs last so the clone's entities are already in place when its inner element is
            ' replaced and its configuration and limits are bound to it.
            testElementClone.CopyCloneData(Me)
            Return testElementClone
        Catch comEx As COMException
            LogError("Exception when object is cloned.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when object is cloned.", ex.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Resets the discard flag and the shared sequence state before forwarding the plug-in and test
    ''' identifiers unchanged to the inner element.
    ''' </summary>
    Private Sub Initialize(ByRef sPlugInID As String, ByVal lTestID As Integer, ByVal lID As Integer) Implements AnsurTypeLib.ITestElement.Initialize
        Try
            discardResult = False
            testCount = 0
            totalTestCount = 0
            testdragged = 0
            PreviousClick = False
            NextClicked = False
            ansurTestElementObject.Initialize(sPlugInID, lTestID, lID)
        Catch comEx As COMException
            LogError("Exception while initialising the controls.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while initialising the controls.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Chooses a path from the XML: a first child named VtmDataDownload loads only result data, a
    ''' ResultItem tag prepares result display state before the inner load, and any other node goes
    ''' straight to the inner element's Load.
    ''' </summary>
    Private Sub Load(ByVal ixeIn As AnsurTypeLib.IXmlElement, ByVal iprLog As AnsurTypeLib.IProgress) Implements AnsurTypeLib.ITestElement.Load
        Dim iCount, jCount As Integer
        Try
            IsVTMDataDownload = False
            ' Only the first child node's name is checked, so a VtmDataDownload node in any other
            ' position does not select this path.
            If ixeIn.childNodes.item(0).nodeName = "VtmDataDownload" Then
                testSetUpObj = New ansurCore.CTestSetup()
                ' The Standards collection is indexed from 1 here, so a collection with 3
                ' standards copies items 1, 2 and 3.
                For iCount = 1 To ansurTestElementObject.Limits.Standards.Count
                    testSetUpObj.SelectedStandards.Add(ansurTestElementObject.Limits.Standards.item(iCount))
                Next
                ' CreateResultObject runs before limits and configuration are cleared below, while
                ' they are still set.
                CreateResultObject(True)
                IsVTMDataDownload = True
                ' Limits and configuration are set to Nothing before the result loads, and the
                ' inner element's own Load is not called on this path.
                ansurTestElementObject.Limits = Nothing
                ansurTestElementObject.Configuration = Nothing
                ' The result node is reached by fixed positions from the owner document's root:
                ' child 3, then its child 1, then its child 0; a document with another layout
                ' fails here and the exception is logged and rethrown.
                ansurTestElementObject.Result.Load(CType(ixeIn.ownerDocument.documentElement.childNodes.item(3).childNodes.item(1).childNodes.item(0), AnsurTypeLib.IXmlElement), iprLog)
            Else
                If ixeIn.tagName = "ResultItem" Then
                    testSetUpObj = New ansurCore.CTestSetup()
                    ' Reads item 1 without checking Count, so a ResultItem load needs at least one
                    ' standard on the inner element's limits.
                    If Not ansurTestElementObject.Limits.Standards.item(1).CompleteName Is Nothing Then
                        PlugInView.ToolbarView.str_prevchecked = ansurTestElementObject.Limits.Standards.item(1).CompleteName
                    End If
                    For jCount = 1 To ansurTestElementObject.Limits.Standards.Count
                        testSetUpObj.SelectedStandards.Add(ansurTestElementObject.Limits.Standards.item(jCount))
                    Next
                    CreateResultObject(True)
                    If Not ansurTestElementObject.Result Is Nothing Then
                        resultObj = CType(ansurTestElementObject.Result, ResultPresenter)
                        If Not ansurTestElementObject.Configuration Is Nothing Then
                            configDataObj = CType(ansurTestElementObject.Configuration, ConfigPresenter)
                            If Not configDataObj.FullBreathObject Is Nothing Then
                                ' Stacked value display follows the BreathToStack setting only
                                ' when the configuration has a full breath object; otherwise the
                                ' result keeps its existing setting.
                                resultObj.StackedValueDisplay = CBool(configDataObj.FullBreathObject.GraphSettings.StackedSetting.BreathToStack.Enabled)
                            End If
                            ansurTestElementObject.Result = resultObj
                        End If
                    End If
                End If
                ' Reached for both the ResultItem path and every other non-VTM node, so the inner
                ' element always loads the incoming node itself on these paths.
                ansurTestElementObject.Load(ixeIn, iprLog)
            End If
        Catch comEx As COMException
            LogError("Exception when loading the user control.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Sets the report font to non-bold Arial and the style to value 7 of EAnsurReportTextStyle
    ''' before delegating, so the inner element prints with these settings unless it changes them.
    ''' </summary>
    Private Sub PrintReport(ByVal iarReport As AnsurTypeLib.IAnsurReport, ByVal itsSetup As AnsurTypeLib.ITestSetup) Implements AnsurTypeLib.ITestElement.PrintReport
        Try
            CType(iarReport.Font, stdole.Font).Name = "Arial"
            CType(iarReport.Font, stdole.Font).Bold = False
            iarReport.Style = CType(7, AnsurTypeLib.EAnsurReportTextStyle)
            ansurTestElementObject.PrintReport(iarReport, itsSetup)
        Catch comEx As COMException
            LogError("Exception when printing the Test Result.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Passes the owner document and save mode through unchanged and returns the inner element's
    ''' XML node as-is.
    ''' </summary>
    Private Function Save(ByVal ixdOwner As AnsurTypeLib.IXmlDocument, ByVal lSaveMode As Integer) As AnsurTypeLib.IXmlElement Implements AnsurTypeLib.ITestElement.Save
        Try
            Return ansurTestElementObject.Save(ixdOwner, lSaveMode)
        Catch comEx As COMException
            LogError("Exception when saving the template.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when saving the template.", ex.StackTrace)
            Throw
        End Try
    End Function

End Class
#End Region

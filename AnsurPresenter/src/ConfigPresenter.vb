' Holds the configuration of one test for the host's test-setup framework. It keeps its own copies
' of the per-test settings objects (full breath, leak or continuous flow, plus preferences) and
' writes their duration and view settings to XML and reads them back. Initialize or
' LoadDefaultSetting fills those objects first. LoadDefaultSetting also starts a background thread
' that builds and throws away one CustomSetupView, then sets a shared flag. CreateDialog waits for
' that flag before it builds the editing view it returns. Change events raised by the current view
' are passed on through this class's own Change event.
Imports AnsurTypeLib
Imports Common
Imports PlugInBO
Imports PlugInView
Imports System
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.IO
Imports System.Linq
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text
Imports System.Threading

''' <summary>
''' Implements the host's IConfigData contract: HasDialog, Clone, Load, Save, PrintReport and
''' CreateDialog.
''' </summary>
Public Class ConfigPresenter
    Implements AnsurTypeLib.IConfigData
    Implements IDisposable

#Region "Declaration"

    ''' <summary>
    ''' Set by Initialize or the TestElement property. Its TestID decides which settings object
    ''' LoadDefaultSetting fills and which view gets built, and Dispose calls Terminate on it.
    ''' </summary>
    Private testElementObject As AnsurTypeLib.ITestElement ' TestElement
    ''' <summary>
    ''' Declared WithEvents, so each assignment to this field unhooks the old view and hooks the new
    ''' view's Change event to _CustomSetupChange.
    ''' </summary>
    Private WithEvents customSetupObject As PlugInView.CustomSetupView
    Private disposedValue As Boolean ' To detect redundant calls

    Public Event Change As EventHandler(Of EventArgs)

    '  Device Setting interfaces
    Private fullBreath As PlugInDTO.FullBreathParameterTest
    ''' <summary>
    ''' Each test object below is filled only when its source is non-null. Load and Save check them
    ''' in the order full breath, leak, continuous flow and act on the first one that is present.
    ''' </summary>
    Private leakTestDTOObject As PlugInDTO.LeakTest
    Private continuousFlowTestDTOObject As PlugInDTO.ContinuousFlowTest
    Private preferenceDTOObject As PlugInDTO.Preference
    Private dataServiceObject As DataService
    ''' <summary>
    ''' Set to True at the start of Load and exposed through XmlLoading.
    ''' </summary>
    Private loadingFromXML As Boolean
    Private configObject As ansurCore.CTestSetup
    ''' <summary>
    ''' Shared by every instance in the process. It stays False until the first background warm-up
    ''' finishes, and CreateDialog waits on it.
    ''' </summary>
    Public Shared bCheckThread As Boolean
    ''' <summary>
    ''' Holds the thread started by LoadDefaultSetting. The thread is never joined; it reports
    ''' completion only through the shared flag.
    ''' </summary>
    Private tCustomSetup As Thread

    ''' <summary>
    ''' Reads and writes the same shared field as bCheckThread.
    ''' </summary>
    Public Shared Property IsCustomSetupInitializeFinished As Boolean
        Get
            Return bCheckThread
        End Get
        Set(ByVal value As Boolean)
            bCheckThread = value
        End Set
    End Property

#End Region '  Declaration

#Region "Property"

    ''' <summary>
    ''' Get and set TestElement
    ''' </summary>
    Public Property TestElement As AnsurTypeLib.ITestElement
        Get
            Return Me.testElementObject
        End Get
        Set(ByVal value As AnsurTypeLib.ITestElement)
            Me.testElementObject = value
        End Set
    End Property

    ''' <summary>
    ''' The property uses the interface type but the field uses the concrete class. The setter
    ''' converts the value at run time, so an object of another implementing class causes an
    ''' InvalidCastException.
    ''' </summary>
    Public Property ContinuousFlowTestObject As PlugInDTO.IContinuousFlowTest
        Get
            Return Me.continuousFlowTestDTOObject
        End Get
        Set(ByVal value As PlugInDTO.IContinuousFlowTest)
            Me.continuousFlowTestDTOObject = value
        End Set
    End Property

    Public Property LeakTestObject As PlugInDTO.ILeakTest
        Get
            Return Me.leakTestDTOObject
        End Get
        Set(ByVal value As PlugInDTO.ILeakTest)
            Me.leakTestDTOObject = value
        End Set
    End Property

    Public Property XmlLoading As Boolean
        Get
            Return Me.loadingFromXML
        End Get
        Set(value As Boolean)
            Me.loadingFromXML = value
        End Set
    End Property

    Public Property FullBreathObject As PlugInDTO.IFullBreathParameterTest

        Get
            Return Me.fullBreath
        End Get
        Set(ByVal value As PlugInDTO.IFullBreathParameterTest)
            Me.fullBreath = value
        End Set
    End Property

    Public Property PreferenceObject As PlugInDTO.IPreference
        Get
            Return Me.preferenceDTOObject
        End Get
        Set(value As PlugInDTO.IPreference)
            Me.preferenceDTOObject = value
        End Set
    End Property

    Public Property CustomSetup As PlugInView.CustomSetupView
        Get
            Return Me.customSetupObject
        End Get
        Set(customSetupView As PlugInView.CustomSetupView)
            Me.customSetupObject = customSetupView
        End Set
    End Property
#End Region '  Property

#Region "IConfigData Implementation"

    ''' <summary>
    ''' Returning True tells the host that this configuration has an editing dialog, which it gets
    ''' from CreateDialog.
    ''' </summary>
    Public ReadOnly Property HasDialog() As Boolean Implements IConfigData.HasDialog
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Clone Object
    ''' </summary>
    ''' <returns>Clone Object</returns>
    Public Function Clone() As AnsurTypeLib.IConfigData Implements AnsurTypeLib.IConfigData.Clone
        Try
            ' The copy is shallow: the new presenter shares the same settings objects, view and
            ' test element with this one.
            Return CType(CopyCloneData(customSetupObject), ConfigPresenter)
        Catch comExceptionObject As GasFlowAnalyzerException
            LogError("Exception when object is cloned.", comExceptionObject.StackTrace)
            Throw
        Catch comExceptionObject As System.Runtime.InteropServices.COMException
            LogError("Exception when object is cloned.", comExceptionObject.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when object is cloned.", ex.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Copy clone data
    ''' </summary>
    ''' <param name="customSetupObject"></param>
    ''' <returns></returns>
    Public Function CopyCloneData(customSetupObject As PlugInView.CustomSetupView) As Object
        Dim configObject As New ConfigPresenter
        If (configObject Is Nothing) Then
            Throw New GasFlowAnalyzerException("Exception when object storing is nothing.")
        End If

        ' When a view is passed in, the settings come from the view's current objects. Otherwise
        ' this instance's own non-null objects are copied over, and the new presenter's other
        ' fields stay Nothing.
        If (customSetupObject IsNot Nothing) Then
            ' Because the field is WithEvents, the new presenter also subscribes to this view's
            ' Change event, so both presenters re-raise it.
            configObject.customSetupObject = customSetupObject
            configObject.FullBreathObject = customSetupObject.FullBreathObject
            configObject.LeakTestObject = customSetupObject.LeakTestObject
            configObject.ContinuousFlowTestObject = customSetupObject.ContinuousFlowTestObject
            configObject.PreferenceObject = customSetupObject.PreferenceInterface

        Else
            If (FullBreathObject IsNot Nothing) Then
                configObject.FullBreathObject = FullBreathObject
            End If
            If (LeakTestObject IsNot Nothing) Then
                configObject.LeakTestObject = LeakTestObject
            End If
            If (ContinuousFlowTestObject IsNot Nothing) Then
                configObject.ContinuousFlowTestObject = ContinuousFlowTestObject
            End If

            If (PreferenceObject IsNot Nothing) Then
                configObject.PreferenceObject = PreferenceObject
            End If
        End If
        configObject.CustomSetup = customSetupObject
        ' The test element is shared, so disposing either presenter calls Terminate on the same
        ' object.
        configObject.TestElement = testElementObject
        Return configObject
    End Function

    ''' <summary>
    ''' Load device configuration.
    ''' </summary>
    ''' <param name="ixeIn"></param>
    ''' <param name="iprLog"></param>
    Public Sub Load(ixeIn As AnsurTypeLib.IXmlElement, iprLog As AnsurTypeLib.IProgress) Implements AnsurTypeLib.IConfigData.Load
        Try

            Dim strPlugin As String = ixeIn.getAttribute("PlugIn")
            ' Set before validation and never reset, so the flag stays True even if loading fails.
            XmlLoading = True

            ' The element must have the PlugInData tag that Save writes. Otherwise the exception
            ' is caught below, and Load logs it and returns.
            If ixeIn.tagName <> "PlugInData" Or strPlugin <> strPlugin Then
                Throw New GasFlowAnalyzerException("Invalid XML file entered.")
            End If

            ' A view is created only if none exists. Once New has run the field is non-null, so
            ' the loop body runs at most once.
            Do While (customSetupObject Is Nothing)
                customSetupObject = New CustomSetupView(TestElement.TestID)
                customSetupObject.Initialize(Me)
            Loop
            If (customSetupObject IsNot Nothing) Then

                Dim durationNode As AnsurTypeLib.IXmlElement
                ' Only the first non-null settings object receives the saved duration.
                If (FullBreathObject IsNot Nothing) Then
                    durationNode = ixeIn.FindFirst("Duration", False)
                    ' Val reads the leading number in the text and Math.Round rounds it to even.
                    ' For example, "12.6" becomes 13, "12.5" becomes 12, and text that is not a
                    ' number becomes 0. If Duration is absent and FindFirst yields Nothing,
                    ' reading Text throws and the catch below logs the error.
                    FullBreathObject.TestSettings.ExecutionTime.TestDuration.TestDurationValue = Math.Round(Val(durationNode.Text))

                    Dim setting As AnsurTypeLib.IXmlElement = ixeIn.FindFirst("Settings", False)
                    If (setting IsNot Nothing) Then
                        If (customSetupObject IsNot Nothing) Then
                            ' The view applies the saved Settings element to its own controls and
                            ' objects.
                            customSetupObject.LoadSetting(setting)
                        End If
                    End If

                Else
                    If (LeakTestObject IsNot Nothing) Then
                        durationNode = ixeIn.FindFirst("Duration", False)
                        LeakTestObject.TestSettings.ExecutionTime.TestDuration.TestDurationValue = Math.Round(Val(durationNode.Text))

                        Dim setting As AnsurTypeLib.IXmlElement = ixeIn.FindFirst("Settings", False)
                        If (setting IsNot Nothing) Then
                            If (customSetupObject IsNot Nothing) Then
                                customSetupObject.LoadSetting(setting)
                            End If
                        End If

                    Else
                        If (ContinuousFlowTestObject IsNot Nothing) Then
                            durationNode = ixeIn.FindFirst("Duration", False)
                            ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.TestDurationValue = Math.Round(Val(durationNode.Text))

                            Dim setting As AnsurTypeLib.IXmlElement = ixeIn.FindFirst("Settings", False)
                            If (setting IsNot Nothing) Then
                                If (customSetupObject IsNot Nothing) Then
                                    customSetupObject.LoadSetting(setting)
                                End If
                            End If
                        End If
                    End If
                End If

                ' The view is used here only to apply the settings and is then disposed. The field
                ' still holds the reference afterwards, so a later Save or CreateDialog sees it as
                ' non-null.
                If (customSetupObject IsNot Nothing) Then
                    customSetupObject.Dispose()
                End If
            End If


        Catch comExceptionObject As GasFlowAnalyzerException
            ' Unlike the other methods, Load logs every exception and returns without rethrowing,
            ' so the caller is not told that loading failed.
            LogError("Exception when loading XML file.", comExceptionObject.StackTrace)
        Catch comExceptionObject As System.Runtime.InteropServices.COMException
            LogError("Exception when loading XML file.", comExceptionObject.StackTrace)
        Catch ex As Exception
            LogError("Exception when loading XML file.", ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Print common and device specific report
    ''' </summary>
    ''' <param name="imrReport"></param>
    Sub PrintReport(imrReport As AnsurTypeLib.IAnsurReport) Implements AnsurTypeLib.IConfigData.PrintReport

    End Sub

    ''' <summary>
    ''' Save device configuration.
    ''' </summary>
    ''' <param name="ixdOwner"></param>
    ''' <returns></returns>
    Public Function Save(ixdOwner As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement Implements AnsurTypeLib.IConfigData.Save
        Try
            ' Builds the root element and PlugIn attribute that Load checks for when reading back.
            Dim ixeOut As AnsurTypeLib.IXmlElement = ixdOwner.createElement("PlugInData")
            ixeOut.setAttribute("PlugIn", "VTPlus")

            ' If no view exists yet, one is built on demand so that SaveSetting has something to
            ' read from.
            If (customSetupObject Is Nothing) Then
                customSetupObject = New CustomSetupView(TestElement.TestID)
                customSetupObject.Initialize(Me)
            End If
            If (customSetupObject IsNot Nothing) Then
                ' Uses the same priority order as Load, so the duration written here is read back
                ' into the same kind of settings object.
                If (FullBreathObject IsNot Nothing) Then

                    With FullBreathObject.TestSettings.ExecutionTime.TestDuration
                        ' CStr writes the number as text. For example, 13 becomes "13", which Val
                        ' in Load parses back to 13.
                        Dim duration As String = CStr(.TestDurationValue)
                        ixeOut.AppendTextElement("Duration", duration)
                        .TestDurationValue = duration
                    End With
                Else
                    If (LeakTestObject IsNot Nothing) Then
                        With LeakTestObject.TestSettings.ExecutionTime.TestDuration
                            Dim duration As String = CStr(.TestDurationValue)
                            ixeOut.AppendTextElement("Duration", duration)
                            .TestDurationValue = duration
                        End With
                    Else
                        If (ContinuousFlowTestObject IsNot Nothing) Then
                            With ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration
                                Dim duration As String = CStr(.TestDurationValue)
                                ixeOut.AppendTextElement("Duration", duration)
                                .TestDurationValue = duration
                            End With
                        End If
                    End If
                End If

                Dim configurationNode As AnsurTypeLib.IXmlElement
                ' If the view returns Nothing, no Settings child is added, and Load then skips
                ' LoadSetting.
                configurationNode = customSetupObject.SaveSetting(ixdOwner)

                If (configurationNode IsNot Nothing) Then
                    ixeOut.appendChild(configurationNode)
                End If
            End If
            Return ixeOut

        Catch comExceptionObject As GasFlowAnalyzerException
            ' Save logs the error and rethrows it, so the host sees any failure.
            LogError("Exception when saving the template.", comExceptionObject.StackTrace)
            Throw
        Catch comExceptionObject As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", comExceptionObject.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when saving the template.", ex.StackTrace)
            Throw
        End Try
    End Function


    ''' <summary>
    ''' Create device-specific control.
    ''' </summary>
    ''' <returns></returns>
    Private Function CreateDialog() As AnsurTypeLib.IDialog Implements AnsurTypeLib.IConfigData.CreateDialog
        Try
            ' Checks the shared flag every 5 ms. The flag must have been set by
            ' CreateCustomSetupThread, which LoadDefaultSetting starts; otherwise this loop never
            ' ends.
            Do Until IsCustomSetupInitializeFinished
                Thread.Sleep(5)
            Loop

            ' When a previous view exists, each settings object that is non-null here is replaced
            ' with a clone of that view's copy, so edits made in the earlier dialog carry over
            ' into the new one.
            If (customSetupObject IsNot Nothing) Then

                If (FullBreathObject IsNot Nothing) Then
                    FullBreathObject = customSetupObject.FullBreathObject.clone()
                End If

                If (LeakTestObject IsNot Nothing) Then
                    LeakTestObject = customSetupObject.LeakTestObject.Clone()
                End If

                If (ContinuousFlowTestObject IsNot Nothing) Then
                    ContinuousFlowTestObject = customSetupObject.ContinuousFlowTestObject.Clone()
                End If
            End If

            ' A fresh view is built on every call. Assigning it to the WithEvents field moves the
            ' Change subscription to this new view.
            customSetupObject = New CustomSetupView(testElementObject.TestID)

            If (customSetupObject IsNot Nothing) Then
                ' The view serves as its own custom control, and it is returned to the host as the
                ' dialog.
                customSetupObject.CustomControl = CType(customSetupObject, AnsurTypeLib.ICustomControl)
                customSetupObject.Initialize(Me)
            Else
                customSetupObject.CustomControl = Nothing
            End If

            Return customSetupObject

        Catch comExceptionObject As GasFlowAnalyzerException
            LogError("Exception when creating the dialog.", comExceptionObject.StackTrace)
            Throw
        Catch comExceptionObject As System.Runtime.InteropServices.COMException
            LogError("Exception when creating the dialog.", comExceptionObject.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when creating the dialog.", ex.StackTrace)
            Throw
        End Try
    End Function

#End Region ' IConfigData Implementation

    ''' <summary>
    ''' Initialize class.
    ''' </summary>
    ''' <param name="testElementParameter"></param>
    Public Sub Initialize(ByVal testElementParameter As TestElementPresenter)
        Try
            ' The argument must not be Nothing; if it is, the exception is logged and rethrown.
            If (testElementParameter IsNot Nothing) Then

                Me.testElementObject = testElementParameter

                ' Each settings object is cloned only when the presenter has one. Where it has
                ' none, this instance keeps whatever value it already held.
                If (testElementParameter.FullBreathObject IsNot Nothing) Then
                    FullBreathObject = testElementParameter.FullBreathObject.clone()
                End If

                If (testElementParameter.LeakTestObject IsNot Nothing) Then
                    LeakTestObject = testElementParameter.LeakTestObject.Clone()
                End If

                If (testElementParameter.ContinuousFlowTestObject IsNot Nothing) Then
                    ContinuousFlowTestObject = testElementParameter.ContinuousFlowTestObject.Clone()
                End If

                If (testElementParameter.PreferenceEntity IsNot Nothing) Then
                    PreferenceObject = testElementParameter.PreferenceEntity.Clone()
                End If


            Else
                Throw New GasFlowAnalyzerException("Exception when initializing the class.")
            End If
        Catch comExceptionObject As GasFlowAnalyzerException
            LogError("Exception when initializing the class.", comExceptionObject.StackTrace)
            Throw
        Catch comExceptionObject As System.Runtime.InteropServices.COMException
            LogError("Exception when initializing the class.", comExceptionObject.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when initializing the class.", ex.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Loading Device Default Setting object via Constructor
    ''' </summary>
    ''' <param name="preferenceData"></param>
    ''' <param name="testObject"></param>
    Public Sub LoadDefaultSetting(preferenceData As PlugInDTO.IPreference, Optional testObject As Object = Nothing)
        Try

            ' TestElement must already be set, for example by Initialize. Any other TestID leaves
            ' all settings unchanged, but the code still goes on to the warm-up check.
            If (TestElement.TestID = PlugInConstants.FullBreadthParameterTestId) Then
                ' CloneObject makes deep copies, so edits made through this presenter never change
                ' the default objects the caller passed in.
                PreferenceObject = CType(CloneObject(preferenceData), PlugInDTO.IPreference)

                FullBreathObject = CType(CloneObject(testObject), PlugInDTO.IFullBreathParameterTest)

            ElseIf (TestElement.TestID = PlugInConstants.LeakTestId) Then
                PreferenceObject = CType(CloneObject(preferenceData), PlugInDTO.IPreference)

                LeakTestObject = CType(CloneObject(testObject), PlugInDTO.ILeakTest)

            ElseIf (TestElement.TestID = PlugInConstants.ContinuosFlowTestId) Then
                PreferenceObject = CType(CloneObject(preferenceData), PlugInDTO.IPreference)

                ContinuousFlowTestObject = CType(CloneObject(testObject), PlugInDTO.IContinuousFlowTest)

            End If

            ' The thread is started only while the shared flag is False. Once any warm-up has
            ' finished, later calls in any instance skip this step.
            If (IsCustomSetupInitializeFinished = False) Then
                '' Creating customSetupObject in a new thread
                tCustomSetup = New Thread(AddressOf CreateCustomSetupThread)
                tCustomSetup.Start()
            End If

        Catch comExceptionObject As GasFlowAnalyzerException
            LogError("Exception while loading the values in to the controls.", comExceptionObject.StackTrace)
            Throw
        Catch comExceptionObject As System.Runtime.InteropServices.COMException
            LogError("Exception while loading the values in to the controls.", comExceptionObject.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' create CustomSetUp Object
    ''' </summary>
    Function CreateCustomSetupThread()
        ' Every error is ignored so that the shared flag below is always set, even if building the
        ' view fails. This lets the wait in CreateDialog finish.
        On Error Resume Next
        ' This runs on the background thread, so it builds its view in a local and leaves the
        ' customSetupObject field the other methods use untouched.
        Dim warmUpView As CustomSetupView = New CustomSetupView(testElementObject.TestID)
        warmUpView.Dispose()
        ' Sets the shared flag that CreateDialog waits on and that LoadDefaultSetting checks.
        IsCustomSetupInitializeFinished = True
        Return Nothing
    End Function

    ''' <summary>
    ''' Cloneobject and return the deepcopy object to update.
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    Public Function CloneObject(obj As Object) As Object
        ' Makes a deep copy by writing the object to a memory stream with BinaryFormatter and
        ' reading it back. Every object it references must be serializable, or a
        ' SerializationException is thrown. The 1000 is only the stream's starting capacity; the
        ' stream grows as needed.
        Dim objFile As New MemoryStream(1000)

        Dim binaryFormatter As New BinaryFormatter()

        binaryFormatter.Serialize(objFile, obj)
        ' The stream must be moved back to the start before reading, or Deserialize would begin at
        ' the end of the written data.
        objFile.Seek(0, SeekOrigin.Begin)

        Dim cloneObj As Object

        cloneObj = binaryFormatter.Deserialize(objFile)
        objFile.Close()

        Return cloneObj
    End Function

    ''' <summary>
    ''' Method to print error messages in the log file
    ''' </summary>
    ''' <param name="text">Text to be displayed</param>
    ''' <param name="exception">Stack trace of the exception</param>
    ''' <param name="messageType"></param>
    Private Sub LogError(ByVal [text] As String, ByVal exception As String, Optional messageType As Common.EnumMessageType = Common.EnumMessageType.ErrMsg)
        ' The message and the stack trace are joined with no separator between them.
        Try
            Dim logBuilder = New StringBuilder()
            logBuilder.Append([text])
            logBuilder.Append(exception)
            Common.LogClass.LogMessages(Me, logBuilder.ToString(), messageType)
        Catch exceptionObject As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & exceptionObject.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub _CustomSetupChange(sender As Object, e As System.EventArgs) Handles customSetupObject.Change
        ' Passes on the view's original sender and arguments unchanged.
        RaiseEvent Change(sender, e)
    End Sub

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Terminates the test element and disposes the current view, but only on the first call
        ' with disposing set to True.
        If Not Me.disposedValue Then
            If disposing Then
                Me.testElementObject.Terminate()
                Me.customSetupObject.Dispose()
            End If
        End If
        ' Marks the instance as disposed, so any later call does nothing.
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub


    Public Sub New()
        ' Each instance creates its own CTestSetup and takes the DataService instance returned by
        ' DataService.DataServiceObject.
        Me.configObject = New ansurCore.CTestSetup
        Me.dataServiceObject = DataService.DataServiceObject
    End Sub

End Class

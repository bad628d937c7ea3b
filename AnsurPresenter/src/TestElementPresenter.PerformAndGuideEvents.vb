Imports System.Globalization
Imports System.Collections.Generic
Imports System.Threading

Imports ansurCore
Imports AnsurTypeLib
Imports PlugInView
Imports PlugInDTO
Imports PlugInBO
Imports AnsurLng
Imports Common
Imports Graph
Imports DeviceAccess
Imports System.ComponentModel

Imports System.IO
Imports System.Text
Partial Public Class TestElementPresenter
    Implements AnsurTypeLib.ITestElement


#Region "Private Methods"
    ''' <summary>
    ''' Records the attached analyzer in the test setup's instrument collection and returns the
    ''' instrument ID used for it. An entry with this plug-in ID, the same model and the same serial
    ''' is reused. So is one matched on model alone when the device reports an empty serial.
    ''' Otherwise a new ID is chosen. Errors are logged and rethrown.
    ''' </summary>
    Private Function StoreMtiData() As Integer

        Dim modelFromCQV As String
        Dim serialFromCQV As String
        Dim revisionFromCQV As String
        Dim myMTI As IMTIData
        Dim theMTIColl As IMTIDataColl
        Dim addNewMTI As Boolean
        Dim available As Boolean
        Dim loopingtest As Boolean
        Dim mtiIDCount As Integer
        Try
            'Get available VT Analyzer Instrument information

            modelFromCQV = deviceConnected
            serialFromCQV = deviceSerialNo
            revisionFromCQV = deviceFirmware

            'Check if this is a new MTI or an existing MTI.
            theMTIColl = testSetUpObj.TestInstruments
            ' IDs start at 1 and the loop below only moves the candidate upward, past the entries
            ' it meets. With entries 1 and 2 for this plug-in and no match, the new instrument
            ' gets ID 3.
            mtiId = 1
            available = True

            If Not theMTIColl Is Nothing Then
                loopingtest = True
                If theMTIColl.Count > 0 Then
                    For Each myMTI In theMTIColl
                        If myMTI.PlugInID = PlugInID Then
                            'Determines if this is the second run where sensor has not yet been initalized
                            '(serial number from sensor)
                            If serialFromCQV = "" And myMTI.MTIType = modelFromCQV Then
                                available = False
                                mtiId = myMTI.MTIID
                                Exit For
                            End If

                            ' Same model and serial means the stored entry is reused under its
                            ' existing ID, and no new entry is created below.
                            If myMTI.SerialNo = serialFromCQV And myMTI.MTIType = modelFromCQV Then
                                available = False
                                mtiId = myMTI.MTIID
                                Exit For
                            Else
                                ' The candidate is raised only when it is not already above this
                                ' entry's ID, so it ends one past the highest ID seen for this
                                ' plug-in.
                                If mtiId <= myMTI.MTIID Then
                                    mtiId = myMTI.MTIID + 1

                                End If
                            End If
                        Else
                            ' An entry of another plug-in raises the candidate to one past its own
                            ' ID in the same way, and never lowers it.
                            If mtiId <= myMTI.MTIID Then
                                mtiId = myMTI.MTIID + 1
                            End If
                        End If


                    Next
                End If
            End If

            ' available stays True when the collection is missing or empty, or when no entry of
            ' this plug-in matched.
            If available = True Then
                'Create a new mti instrument object.

                globalInstrumentDataObject = New CMTIData

                With globalInstrumentDataObject
                    ' The new object is keyed by plug-in ID and the chosen ID before any device
                    ' data is stored in it.
                    .Initialize(PlugInID, mtiId)
                End With

                If Not theMTIColl Is Nothing Then
                    For Each myMTI In theMTIColl
                        ' An entry of the same model stored without a serial is replaced by the new
                        ' object carrying the values now read, and the caller receives its ID.
                        If myMTI.SerialNo = "" And myMTI.MTIType = modelFromCQV Then
                            testSetUpObj.TestInstruments.Remove(PlugInID, myMTI.MTIID)

                            globalInstrumentDataObject.StoreMTIData(modelFromCQV, serialFromCQV, revisionFromCQV)

                            testSetUpObj.TestInstruments.Add(globalInstrumentDataObject)
                            Return mtiId
                        End If
                    Next
                End If

                globalInstrumentDataObject.StoreMTIData(modelFromCQV, serialFromCQV, revisionFromCQV)

                If Not theMTIColl Is Nothing Then
                    ' FindItem keeps a second entry with the same plug-in ID and instrument ID
                    ' from being added.
                    If theMTIColl.FindItem(PlugInID, mtiId) Is Nothing Then
                        testSetUpObj.TestInstruments.Add(globalInstrumentDataObject)
                    End If
                End If
            End If

            If mtiIDCount > 0 And loopingtest = True Then
                globalInstrumentDataObject.Initialize(PlugInID, mtiIDCount)
                If theMTIColl.FindItem(PlugInID, mtiIDCount) Is Nothing Then
                    testSetUpObj.TestInstruments.Add(globalInstrumentDataObject)
                Else
                    theMTIColl.Remove(PlugInID, mtiIDCount)
                    theMTIColl.Add(globalInstrumentDataObject)
                    addNewMTI = False
                End If
            End If

            If addNewMTI Then
                globalInstrumentDataObject.StoreMTIData(modelFromCQV, deviceSerialNo, deviceFirmware)
                If Not theMTIColl Is Nothing Then
                    If theMTIColl.FindItem(PlugInID, mtiIDCount) Is Nothing Then
                        testSetUpObj.TestInstruments.Add(globalInstrumentDataObject)
                    Else
                        theMTIColl.Remove(PlugInID, mtiIDCount)
                        theMTIColl.Add(globalInstrumentDataObject)
                    End If
                End If
            End If

            'Add the instrument to the test setup when condition fails.
            If Not theMTIColl Is Nothing Then
                For Each myMTI In theMTIColl
                    ' Each pass overwrites addNewMTI, so only the last instrument in the collection
                    ' decides whether the block below runs. It also needs a reported firmware and a
                    ' non-empty serial.
                    If myMTI.FWVersion <> deviceFirmware And Not deviceFirmware Is Nothing And deviceSerialNo <> "" Then
                        addNewMTI = True
                    Else
                        addNewMTI = False
                    End If
                Next
            End If

            If addNewMTI Then
                globalInstrumentDataObject.StoreMTIData(modelFromCQV, deviceSerialNo, deviceFirmware)
                If Not theMTIColl Is Nothing Then
                    ' ID 0 is not used as a lookup key here; the lookup below uses at least 1.
                    If mtiIDCount = 0 Then
                        mtiIDCount = mtiIDCount + 1

                    End If
                    If theMTIColl.FindItem(PlugInID, mtiIDCount) Is Nothing Then
                        testSetUpObj.TestInstruments.Add(globalInstrumentDataObject)
                    Else
                        theMTIColl.Remove(PlugInID, mtiIDCount)
                        theMTIColl.Add(globalInstrumentDataObject)
                    End If
                End If
            End If
            Return mtiId

        Catch ex As System.Runtime.InteropServices.COMException

            ' Both handlers log and then rethrow with Throw, which keeps the original stack for
            ' the caller.
            LogError("Exception when saving the values.", ex.StackTrace)
            Throw

        Catch ex As System.Exception

            LogError("Exception when saving the values.", ex.StackTrace)
            Throw

        End Try
    End Function

    ''' <summary>
    ''' Log the errors
    ''' </summary>
    ''' <param name="text">Test message</param>
    ''' <param name="exception">Exception message</param>
    ''' <remarks>Catch the exceptions during file open.</remarks>
    Private Sub LogError(ByVal text As String, ByVal exception As String)
        ' Builds a three-line entry: the message, the local time in the current culture, then the
        ' stack trace.
        Try
            Dim sb As StringBuilder
            sb = New StringBuilder
            sb.AppendLine(text)
            sb.AppendLine(DateTime.Now.ToString(CultureInfo.CurrentCulture))
            sb.AppendLine(exception)

            LogClass.LogMessages(Me, sb.ToString, EnumMessageType.ErrorMessage)
        Catch ex As Exception
            'Catch all the exceptions from TestElementPresenter class.
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw

        End Try
    End Sub
#End Region
#Region "Initialization Code"
    ''' <summary>
    ''' Create Instance for TestElementPresenter 
    ''' </summary>
    ''' <remarks>It will create instance of TestElementPresenter</remarks>

    Public Sub New()

        LimitValuesWithStandards = Nothing
        ' StoreMtiData uses deviceConnected as the instrument model, so a fresh instance records
        ' VTPlus until this field changes.
        deviceConnected = "VTPlus"
        unitConverterObj = New UnitConverter
        testGuideObj = New TestGuideResults
        testGuideResultsListObj = New List(Of TestGuideResults)
        testGuideListObj = New List(Of TestGuideResults)
        totalParameters = New List(Of TestGuideResults)
        preferenceObj = New Preference
        paramValue = 0
        resultCheck = False
        parameterunitsObj = New ParameterUnits
        parameterDetailslist = New List(Of ParameterUnits)
        startCheck = False
        defaultFlag = False

        Try

            ' KeyCollection and ParamCollection start empty rather than Nothing, so callers can
            ' add to them without a null check.
            KeyCollection = New List(Of String)
            'Instantiate the TestElementPresenter object.
            ansurTestElementObject = New CTestElement
            ParamCollection = New Microsoft.VisualBasic.Collection

            'Wrapper class calls the ConfigPresenter class to create instances of Configuration and Measurement List sub-objects.
            Dim confObj As ConfigPresenter
            Dim limitObj As LimitPresenter
            confObj = New ConfigPresenter
            ' The configuration and limits presenters are attached in the constructor, so
            ' ITestElement callers find them set before any test runs.
            ansurTestElementObject.Configuration = confObj
            'Instance of LimitPresenter
            limitObj = New LimitPresenter()
            ansurTestElementObject.Limits = limitObj


            'to get Instance of business object class to call DB related API's
            dataServiceObject = DataService.DataServiceObject
            commonClassObject = New PlugInConstants

        Catch ex As System.Runtime.InteropServices.COMException
            Call LogError("Exception when creating new instance of the class.", ex.StackTrace)

            Throw
        Catch ex As Exception
            Call LogError("Exception when creating new instance of the class.", ex.StackTrace)
            Throw

        End Try



    End Sub
#End Region

#Region "Test Guide Events"

#Region "Test Guide Screen Button Click Events"


    ''' <summary>
    ''' Auto advance button is clicked.
    ''' </summary>
    ''' <remarks>Auto Advance picture button is clicked and the automatic
    '''  breaths on the test guide will be processed. This method is passed as the pointer to the CI OCX
    '''   application. When the OCX application is loaded this method will be passed as parameter to the 
    '''   OCX user interface.and it will be invoked when the button is clicked on the test guide.</remarks>
    Private Sub frmTestGuide_AutoAdvance() Handles frmTestGuide.AutoAdvance

        ' Each auto-advance counts testdragged down and testCount up by one.
        testdragged = testdragged - 1

        testCount = testCount + 1

        updateResultTrue = True
        ' testSetUpObj is the setup Perform received. Setting the action before hiding the modal
        ' form lets Perform read eTAdvance once ShowDialog returns.
        testSetUpObj.Action = ETestAction.eTAdvance
        ' Guide settings are stored before Hide so they are saved before Perform resumes.
        frmTestGuide.StoreTestGuideSettings()
        frmTestGuide.Hide()


    End Sub

    ''' <summary>
    ''' Resume the breath waveform graphs.
    ''' </summary>
    ''' <remarks>Resume the breath waveform graphs when click on default picture button
    ''' This method is passed as the pointer to the CI OCX
    '''   application. When the OCX application is loaded this method will be passed as parameter to the 
    '''   OCX user interface.and it will be invoked when the button is clicked on the test guide.</remarks>
    Private Sub frmTestGuide_ResumeWaveFormGraphs() Handles frmTestGuide.ResumeWaveFormGraphs
        frmTestGuide.SyncWaveForm(Me.Result, False)
    End Sub
    ''' <summary>
    ''' It will be called when coming from the fullscreen to testguidescreen
    ''' </summary>
    Public Sub ResumeFullScreenWaveForms()
        Try
            Dim waveformobject As Object
            ' Result is held as Object so WaveformData is resolved late bound at run time.
            waveformobject = Me.Result
            Dim WaveFormGraphObj As IGraphData = waveformobject.WaveformData.waveFormDataClone()

            Dim ucGraph As GraphView
            ' counter stays 0 for graph types other than waveform, so the pipeline starts from the
            ' beginning. A waveform graph resumes from the bottom graph's current X position.
            Dim counter As Integer
            ucGraph = frmTestGuide.UCFullScreen.UcGraphsBottom
            If WaveFormGraphObj.GraphType = GraphType.eWaveform_Graph Then
                counter = ucGraph.CurrentX
            End If

            ucGraph.ScaleButtonX.Visible = True
            ucGraph.CreatePipeLine(WaveFormGraphObj, counter, False, False, False, "")

        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & _
               ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & _
                 ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As System.Exception
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & _
               ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Update the comments.
    ''' </summary>
    ''' <param name="sender">The object that raised the event</param>
    ''' <param name="e">Provides EventArgs</param>
    ''' <param name="value">Comment from test guide screen.</param>
    ''' <remarks>Comment from the test guide screen is retrived and stored in test result object 
    ''' as comment property. This method is passed as the pointer to the CI OCX application. 
    ''' When the OCX application is loaded this method will be passed as parameter to the OCX user 
    ''' interface.and it will be invoked when the comment text box value is changed on the test guide.</remarks>
    Private Sub frmTestGuide_UpdateComment(ByVal sender As Object, ByVal e As System.EventArgs, ByVal value As String) Handles frmTestGuide.UpdateComment
        Try
            ' A missing result leaves the comment unchanged without raising an error.
            If Not ansurTestElementObject.Result Is Nothing Then
                Dim resultObj As ResultPresenter

                resultObj = ansurTestElementObject.Result

                If Not resultObj Is Nothing Then
                    resultObj.set_Comment(value)
                End If

                ' The result is assigned back through the property so the test element's setter
                ' runs with the updated comment.
                ansurTestElementObject.Result = resultObj
            End If
        Catch ex As System.Runtime.InteropServices.COMException
            Call LogError("Error when updating the comments.", ex.StackTrace)
            Throw
        Catch ex As System.Exception
            Call LogError("Error when updating the comments.", ex.StackTrace)
            Throw
        End Try
    End Sub

#End Region

#Region "Test Element Events"

#Region "Test Guide Methods"

    ''' <summary>
    ''' Stop the test when Test and Preference button is clicked.
    ''' </summary>
    ''' <returns>stop the test</returns>
    ''' <remarks>Whenever the Test and Preference button is clicked from Test guide screen,
    '''  it will take care of logging the messages.</remarks>
    Private Function testGuide_TestGuide_StopTest(ByVal status As String) As Boolean Handles frmTestGuide.TestGuide_StopTest
        ' Stops the running test and sets its result status. The status text must convert to an
        ' EResultStatus value; text that does not convert raises an error that is logged and
        ' rethrown.
        Try
            Dim isBreathStacking As Boolean
            'Take the auto snapshot while new test respect to one snapshot should be taken
            If FullScreenView.snapShotCounter = 0 Then
                FullScreenView.isAutoTrue = True
                frmTestGuide.UCFullScreen.AutoSnap()
                FullScreenView.isAutoTrue = False
            End If

            FullScreenView.snapElapseValue = 0

            frmTestGuide.isSuccessiveAutoAdvanceTestStarted = False

            ' These shared breath, stacking and leak first-pressure counters are reset here so
            ' the next test starts from zero.
            DeviceConfiguration.noofBreaths = 0
            DeviceConfiguration.actualPressureValuecounter = 0
            DeviceConfiguration.incrementStackedIndex = 0
            DeviceConfiguration.paramName = ""
            DeviceConfiguration.countBreathDetected = 0
            DeviceConfiguration.stackedValueCalculated = 0
            DeviceConfiguration.SerialNumber1 = 0
            DeviceConfiguration.SerialNumber2 = 0
            PlugInConstants.scount = 0
            countTrendOccurence = 0

            Cursor.Current = Cursors.WaitCursor

            testCount = 0
            DeviceConfiguration.startplotting = False
            PlugInConstants.StartUpdating = False

            ' Breath stacking is only read for test 1000 and only when a full-breath configuration
            ' exists. In every other case isBreathStacking is False.
            If TestID = PlugInConstants.FullBreadthParameterTestId Then
                If configDataObj.FullBreathObject IsNot Nothing Then
                    isBreathStacking = CBool(configDataObj.FullBreathObject.GraphSettings.StackedSetting.BreathToStack.Enabled)
                End If
            Else
                isBreathStacking = False
            End If

            ' The status is set before UpdateStatus, which evaluates the result against the
            ' limits, the selected standards and the guide list.
            resultObj.SetStatus(CType(status, EResultStatus))

            ' The return value is set before the last steps, but an exception after this point is
            ' still rethrown to the caller.
            testGuide_TestGuide_StopTest = True
            DeviceConfiguration.StopCheck = True

            ElapsedTime = 0
            trendInterval = 0
            resultObj.UpdateStatus(TestElement.Limits, testSetUpObj.SelectedStandards, testGuideListObj, isBreathStacking)
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when stopping the test.", ex.StackTrace)
            Throw
        Catch ex As System.Exception
            LogError("Exception when stopping the test.", ex.StackTrace)
            Throw
        End Try
    End Function

#End Region

#End Region

#Region "Ansur Interface ITestElement Implementation"

#Region "ITestElement Methods"

    ''' <summary>
    ''' Get the information of measurement object.
    ''' </summary>
    ''' <returns>measurement object.</returns>
    ''' <remarks>Returns the information of measurement object.</remarks>
    Function GetMeasurementList() As Object Implements ITestElement.GetMeasurementList

        Try

            GetMeasurementList = mesurementListObj

        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception in getting the measurment list", ex.StackTrace)
            Throw
        Catch ex As System.Exception
            LogError("Exception in getting the measurment list", ex.StackTrace)
            Throw

        End Try
    End Function
    ''' <summary>
    ''' Perform a Test.
    ''' </summary>
    ''' <param name="itsSetup">It contains the breath information.</param>
    ''' <remarks>It will start taking the sample for test and measurement.</remarks>
    Sub Perform(ByVal itsSetup As ITestSetup) Implements ITestElement.Perform

        ' Runs one test step. It either reuses the guide screen when navigating back or forward,
        ' or builds a new one. It then shows the screen modally and applies the user's action to
        ' the result.
        Dim i As Integer
        Try
            If itsSetup.IsApplicable(Me) Then
                TestResultView.messagePopped = False
                ' Returning with Previous to a test already performed keeps its performed count
                ' and switches auto-advance off.
                If itsSetup.Status.PerformedCount <> 0 And itsSetup.Action = ETestAction.eTPrevious Then
                    totalTestCount = itsSetup.Status.PerformedCount
                    PlugInView.TestGuideScreen.AutoAdvanceTag = False
                    PlugInView.TestGuideScreen.autoAdv = False
                    PreviousClick = True
                End If
                ' When navigating, the existing screen is reused: the result object is reset and
                ' every trend graph is cleared instead of building a new form.
                If (PreviousClick Or NextClicked) And Not frmTestGuide Is Nothing Then
                    FormReSize(itsSetup)
                    frmTestGuide.Refresh()

                    PlugInConstants.IsInitNeeded = False

                    frmTestGuide.lblTestStatus.Visible = True
                    CreateResultObject(False)
                    frmTestGuide.SetItc(Me, itsSetup, LImitValuesList)
                    frmTestGuide.UCFullScreen.UcGraphsBottom.clearTrend()
                    frmTestGuide.UCFullScreen.UcGraphsTop.clearTrend()
                    frmTestGuide.UCFullScreen.UcGraphsMiddle.clearTrend()
                    frmTestGuide.UCWaveform.clearTrend()
                    frmTestGuide.IsAutomaticTrendEnabled = False

                Else
                    PlugInConstants.IsInitNeeded = True
                    ' testdragged is taken from totalTestCount only on the first run of the
                    ' sequence.
                    If testCount = 0 Then
                        testdragged = totalTestCount

                    End If

                    testCount = testCount + 1
                    ' Files downloaded from VT Mobile cannot be run. The message is shown and the
                    ' method returns without showing the guide screen.
                    If IsVTMDataDownload = True Then
                        MsgBox(commonClassObject.LanguageSet.Translate(PlugInID, "20984::Sorry, you cannot run this file as it is downloaded from VT Mobile."), 0, commonClassObject.LanguageSet.Translate(PlugInID, "20000::VT Gas Flow Analyzer"))
                    Exit Sub
                    End If

                    If itsSetup.IsApplicable(Me) Then 'when the plugin is applicable
                        deviceCommunicationObj = New DeviceCommunication
                        deviceConfigurationObj = New DeviceConfiguration

                        DeviceCommunication.commandObject = New DeviceSettings
                        ' Polls every 5 ms until the device settings are loaded. There is no
                        ' timeout, so this call blocks until the flag is set.
                        While IsDeviceSettingsFinished = False
                            Thread.Sleep(5)
                        End While
                        DeviceCommunication.IBEDeviceSettings = DeviceSettingsData

                        While IsGraphValuesFinished = False
                            Thread.Sleep(5)
                        End While
                        DeviceConfiguration.GraphValuesData = GraphValuesData
                        testSetUpObj = itsSetup

                        ' Limit i of standard i is added to selected standard i. With 3 standards
                        ' and 2 selected, only the first two receive a limit.
                        If (Limits.Standards IsNot Nothing AndAlso Limits.Standards.Count > 0) Then

                            For i = 1 To Limits.Standards.Count
                                If i <= testSetUpObj.SelectedStandards.Count Then
                                    testSetUpObj.SelectedStandards(i).AddLimit(Limits.Standards(i).Limits(i))
                                End If

                            Next
                        End If

                        If (testCount > 0) Then
                            CreateResultObject(True)
                        Else

                            CreateResultObject(False)
                        End If

                        ' A fresh run always builds a new guide screen, using the default serial
                        ' port from the device settings.
                        frmTestGuide = New TestGuideScreen
                        TestGuideScreen.SelectedPortName = DeviceCommunication.IBEDeviceSettings.SerialPortSettings.PortSettings.DefaultPort
                        frmTestGuide.initialize(Me, itsSetup, testdragged)
                        frmTestGuide.SetItc(Me, itsSetup, LImitValuesList)

                        frmTestGuide.SelectedPressurePort = cplParamsList.PressurePort
                        frmTestGuide.ConfigDataObj = configDataObj
                    Else
                        Exit Sub
                    End If
                End If

                ' With auto-advance on and the test not aborted, the next test is started at once.
                If TestGuideScreen.autoAdv = True And isTestAborted = False Then

                    DeviceConfiguration.FirstCounter = 1

                    NextClicked = True
                    frmTestGuide.AutoAdvEvent()
                End If

                TestGuideScreen.isResultTrue = resultCheck
                If resultCheck = True And TestGuideScreen.autoAdv = False Then
                    frmTestGuide.resultCheckNext = True
                Else
                    frmTestGuide.resultCheckNext = False
                End If

                frmTestGuide.Visible = False

                ' A status label of length 1 counts as no status. The NOT APPLICABLE text is never
                ' replaced by pass or fail.
                If ansurTestElementObject.Result.Status = EResultStatus.eRPassed And frmTestGuide.lblTestStatus.Text <> "NOT APPLICABLE" And frmTestGuide.lblTestStatus.Text.Length <> 1 Then
                    frmTestGuide.lblTestStatus.Text = commonClassObject.LanguageSet.Translate(PlugInID, "20973::Test Passed")
                ElseIf ansurTestElementObject.Result.Status = EResultStatus.eRFailed And frmTestGuide.lblTestStatus.Text <> "NOT APPLICABLE" And frmTestGuide.lblTestStatus.Text.Length <> 1 Then
                    frmTestGuide.lblTestStatus.Text = commonClassObject.LanguageSet.Translate(PlugInID, "20974::Test Failed")
                End If
                If frmTestGuide.lblTestStatus.Text.Length = 1 Then
                    frmTestGuide.lblTestStatus.Visible = False
                    frmTestGuide.SetBGColor(2)
                Else
                    frmTestGuide.lblTestStatus.Visible = True

                    ' Background codes used here: 1 not applicable, 2 no status, 3 failed, 4
                    ' passed.
                    Select Case ansurTestElementObject.Result.Status
                        'N/A was getting displayed when  clicked previous button form test which has N/A value
                        Case EResultStatus.eRNotApplicable

                            frmTestGuide.SetBGColor(1)
                            frmTestGuide.lblTestStatus.Text = "NOT APPLICABLE"

                        Case EResultStatus.eRPassed
                            frmTestGuide.lblTestStatus.Text = commonClassObject.LanguageSet.Translate(PlugInID, "20973::Test Passed")

                            frmTestGuide.SetBGColor(4)
                        Case EResultStatus.eRFailed

                            frmTestGuide.SetBGColor(3)
                            frmTestGuide.lblTestStatus.Text = commonClassObject.LanguageSet.Translate(PlugInID, "20974::Test Failed")
                        Case EResultStatus.eRNone
                            frmTestGuide.SetBGColor(2)
                    End Select

                End If

                FormReSize(itsSetup)
                ' The form must not be visible when ShowDialog is called, otherwise Windows Forms
                ' raises InvalidOperationException.
                frmTestGuide.Visible = False

                ' This blocks until the guide screen is hidden or closed. itsSetup.Action then
                ' holds the user's choice.
                frmTestGuide.ShowDialog()

                discardResults = False


                ' Cancel and rerun reset the test counter and mark the results as discarded.
                If itsSetup.Action = ETestAction.eTCancel Or itsSetup.Action = ETestAction.eTRerun Then
                    testCount = 0
                    discardResults = True
                ElseIf itsSetup.Action = ETestAction.eTAdvance And resultCheck = True Then

                End If

                ' A skipped test is shown as not applicable before the result is updated.
                If itsSetup.Action = ETestAction.eTSkipTest Then

                    frmTestGuide.lblTestStatus.Visible = True
                    frmTestGuide.lblTestStatus.Text = "NOT APPLICABLE"
                    frmTestGuide.SetBGColor(1)
                End If
                ' UpdateResult runs for every action, after the discard flag and the status label
                ' have been set.
                UpdateResult()
            End If

        Catch ex As GasFlowAnalyzerException

            LogClass.LogMessages(Me, "TestElementPresenter Exception in perfomr" & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException

            LogClass.LogMessages(Me, "TestElementPresenter Exception in perfomr" & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As System.Exception

            LogClass.LogMessages(Me, "TestElementPresenter Exception in perfomr" & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Set the parent value.
    ''' </summary>
    ''' <param name="iteParent">Instruction file object.</param>
    ''' <returns>True.</returns>
    ''' <remarks>It will set true as parent data is set.</remarks>
    Function QuerySetParent(ByVal iteParent As ITestElement) As Boolean Implements ITestElement.QuerySetParent
        QuerySetParent = querySetParentTrue
    End Function

    ''' <summary>
    ''' Update the information for the object
    ''' </summary>
    ''' <remarks>Iam not doing anything here </remarks>
    Sub UpdateReferences() Implements ITestElement.UpdateReferences

    End Sub

    ''' <summary>
    ''' Terminate the plugin objects
    ''' </summary>
    ''' <remarks>Whenever the application is closed all the objects created for 
    ''' the plugin are released.</remarks>
    Sub Terminate() Implements ITestElement.Terminate
        Try

            'Release all the objects.

            frmTestGuide = Nothing
            testGuideObj = Nothing
            deviceCommunicationObj = Nothing
            testGuideResultsListObj = Nothing
            testGuideListObj = Nothing
            totalParameters = Nothing
            preferenceObj = Nothing
            mesurementListObj = Nothing
            testElementObj = Nothing
            configDataObj = Nothing
            resultObj = Nothing
            testSetUpObj = Nothing
            deviceConfigurationObj = Nothing
            miscLimitsObj = Nothing
            IPreferenceEntityObject = Nothing
            dataServiceObject = Nothing
            parameterunitsObj = Nothing
            commonClassObject = Nothing

            'Check whether the plugin needs to be in the memory or get unloaded from the memory. 
            Dim processList As Process() = New Process(99) {}

            processList = Process.GetProcessesByName("Ansur")

            If ansurTestElementObject.Info.Name = "123xyz" Then
                If processList.Length > 0 Then
                    processList(0).Kill()
                End If
            End If

        Catch ex As System.AccessViolationException

        End Try

    End Sub


#End Region

#End Region

End Class

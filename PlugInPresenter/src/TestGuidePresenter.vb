Option Explicit On
Imports PlugInBO
Imports PlugInDTO
Imports Common
Imports System.Globalization
Imports DeviceAccess

''' <summary>
''' Class TestGuidePresenter to act as a interface between view and model. THis class is MVP pattern
''' </summary>
 
Public Class TestGuidePresenter

    ''' <summary>
    ''' Creating an Object for Preference
    ''' </summary>
    ''' <remarks></remarks>
    Private IPreferenceEntityObject As IPreference

    ''' <summary>
    ''' Getter setter for preference object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PreferenceEntity() As IPreference
        Get
            Return IPreferenceEntityObject
        End Get
        Set(ByVal value As IPreference)
            IPreferenceEntityObject = value
        End Set
    End Property


    ''' <summary>
    ''' Gets the name of the connected device.
    ''' </summary>
    ''' <value>The name of the device connected.</value>
    Public ReadOnly Property DeviceConnected() As String
        Get
            ' This reads straight from the device communication object each time. LoadControls
            ' compares it against "VTPlus".
            Return deviceCommunicationObject.ConnectedDeviceName
        End Get
    End Property

    ''' <summary>
    ''' Creating object for DataService class
    ''' </summary>
    ''' <remarks></remarks>
    Private dataServiceObject As DataService

    ''' <summary>
    ''' Creating an object for Common with unstatic class
    ''' </summary>
    ''' <remarks></remarks>
    Dim preferenceMode As String = ""

    ''' <summary>
    ''' Object for common class
    ''' </summary>
    ''' <remarks></remarks>
    Private commonClassObject As PlugInConstants

    ''' <summary>
    ''' Object of IEntity
    ''' </summary>
    ''' <remarks></remarks>
    Private ITestGuideObject As ITestGuide

    ''' <summary>
    ''' Object of IView
    ''' </summary>
    ''' <remarks></remarks>
    Private ITestGuideViewObject As ITestGuideView

    ''' <summary>
    ''' To check the start remote status
    ''' </summary>
    ''' <remarks></remarks>
    Public selectcom As Boolean = True

    ''' <summary>
    ''' To store the version number of the device
    ''' </summary>
    ''' <remarks></remarks>
    Public VersionNumebr As String = String.Empty

    ''' <summary>
    ''' To display error mesage
    ''' </summary>
    ''' <remarks></remarks>
    Public Emsg As Boolean

    ''' <summary>
    ''' Represents the device communication object.
    ''' </summary>
    Private WithEvents deviceCommunicationObject As New DeviceCommunication()

    Public objCustomValues As Object

    ''' <summary>
    ''' Set only by Initialize and read by every device event handler, so Initialize must run
    ''' before the device raises GetDeviceData, Update, UpdateGraph, UpdateTrend or
    ''' SetToolBarStatusCommObj. Until then those handlers throw NullReferenceException. This is
    ''' a separate field from ITestGuideViewObject, which only the view-taking constructor sets.
    ''' </summary>
    Private _ITestGuideView As ITestGuideView

    Public Sub ResetCalc()
        Try
            ' Any exception is logged and passed on to the caller.
            deviceCommunicationObject.ResetCalc()
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while starting the test..." & DateTime.Now.ToString & "\n " & ex.StackTrace, EnumMessageType.ERR)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''''starts the test by delegating the call to device

    ''' </summary>
    ''' <param name="defaultresultobj"></param>
    ''' <param name="objCustomSetUp">Holds an instance of CustomSetUp model to set the settings on the device</param>
    ''' <param name="SelectedPortName">The selected port name in Test Guide.</param>
    Public Sub StartTest(ByVal objCustomSetUp As Object, ByVal defaultresultobj As List(Of PlugInDTO.TestGuideResults), ByVal SelectedPortName As String, Optional ByVal isZeroing As Boolean = False)
        Try
            ' The status fields below are read only after StartRemote returns. If it throws,
            ' selectcom, Emsg and VersionNumebr keep their values from the previous call.
            deviceCommunicationObject.StartRemote(objCustomSetUp, defaultresultobj, SelectedPortName)
            If Not deviceCommunicationObject.SelectComCheck Then
                ' selectcom starts as True and is rewritten on every successful start, gas
                ' setting or zeroing call.
                selectcom = False
            Else
                selectcom = True
            End If
            If deviceCommunicationObject.errormsg = True Then
                Emsg = True
                ' Clearing the device flag after copying it means the next call reports only
                ' an error raised by that call, and Emsg is the only place this error
                ' survives.
                deviceCommunicationObject.errormsg = False
            Else
                Emsg = False
            End If
            VersionNumebr = deviceCommunicationObject.VersionNo
        Catch obGasFlowAnalyzerExceptionAnalyzerException As Exception
            LogClass.LogMessages(Me, "Exception while starting the test..." & DateTime.Now.ToString & "\n " & obGasFlowAnalyzerExceptionAnalyzerException.StackTrace & obGasFlowAnalyzerExceptionAnalyzerException.StackTrace, EnumMessageType.ERR)
            Throw obGasFlowAnalyzerExceptionAnalyzerException
        End Try
    End Sub

    ''' <summary>
    '''Sets gas settings to the Device
    ''' </summary>
    ''' <param name="defaultresultobj"></param>
    ''' <param name="objCustomSetUp">Holds instance of Custom set up model</param>
    ''' <param name="SelectedPortName">The selected port name in Test Guide.</param>
    Public Sub SetGasSettingsToDevice(ByVal objCustomSetUp As Object, ByVal defaultresultobj As List(Of PlugInDTO.TestGuideResults), ByVal SelectedPortName As String, Optional ByVal isZeroing As Boolean = False, Optional ByVal isRunning As Boolean = False)
        Try
            ' isRunning is passed through to the device. isZeroing is not. The status fields
            ' follow the same rules as in StartTest.
            deviceCommunicationObject.SetGasSettingsToDeviceRemote(objCustomSetUp, defaultresultobj, SelectedPortName, isRunning)
            If Not deviceCommunicationObject.SelectComCheck Then
                selectcom = False
            Else
                selectcom = True
            End If
            If deviceCommunicationObject.errormsg = True Then
                Emsg = True
                deviceCommunicationObject.errormsg = False
            Else
                Emsg = False
            End If
            VersionNumebr = deviceCommunicationObject.VersionNo
        Catch obGasFlowAnalyzerExceptionAnalyzerException As Exception
            LogClass.LogMessages(Me, "Exception while starting the test..." & DateTime.Now.ToString & "\n " & obGasFlowAnalyzerExceptionAnalyzerException.StackTrace, EnumMessageType.ERR)
            Throw obGasFlowAnalyzerExceptionAnalyzerException
        End Try
    End Sub

    Public Sub StartZeroing(ByVal objCustomSetUp As Object, ByVal defaultresultobj As List(Of PlugInDTO.TestGuideResults), ByVal SelectedPortName As String, Optional ByVal isZeroing As Boolean = False, Optional ByVal isRunning As Boolean = False)
        Try
            ' This is the same pattern as SetGasSettingsToDevice, but it calls
            ' StartZeroingRemote on the device.
            deviceCommunicationObject.StartZeroingRemote(objCustomSetUp, defaultresultobj, SelectedPortName, isRunning)
            If Not deviceCommunicationObject.SelectComCheck Then
                selectcom = False
            Else
                selectcom = True
            End If
            If deviceCommunicationObject.errormsg = True Then
                Emsg = True
                deviceCommunicationObject.errormsg = False
            Else
                Emsg = False
            End If
            VersionNumebr = deviceCommunicationObject.VersionNo
        Catch GasFlowAnalyzerExceptionAnalyzerException As Exception
            LogClass.LogMessages(Me, "Exception while starting the test..." & DateTime.Now.ToString & "\n " & GasFlowAnalyzerExceptionAnalyzerException.StackTrace, EnumMessageType.ERR)
            Throw GasFlowAnalyzerExceptionAnalyzerException
        End Try
    End Sub

    ''' <summary>
    ''' Stops the ongoing test by delegating the call to device.
    ''' </summary>
    Public Sub StopTest()
        Try
            ' EndRemote runs before StopTest. StopTest on the device still runs if EndRemote
            ' throws. The exception is logged and not rethrown, so this method never throws
            ' to the caller.
            Try
                deviceCommunicationObject.EndRemote()
            Finally
                deviceCommunicationObject.StopTest()
            End Try
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while stopping the test..." & DateTime.Now.ToString & "\n " & ex.StackTrace, EnumMessageType.ERR)
        End Try
    End Sub

    ''' <summary>
    ''' Get Default Test Guide Values from device
    ''' </summary>
    Private Sub deviceCommunicationObject_GetDefaultTestGuideValues() Handles deviceCommunicationObject.GetDefaultTestGuideValues

    End Sub

    ''' <summary>
    ''' To get test data 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub deviceCommunicationObject_GetDeviceData(ByVal deviceConfig As DeviceConfiguration) Handles deviceCommunicationObject.GetDeviceData
        ' There is no Try here, so an exception from the view goes unlogged straight back to
        ' the code that raised GetDeviceData.
        _ITestGuideView.GetDeviceData(deviceConfig)
    End Sub

    ''' <summary>
    ''' Update whether connected or disconnected
    ''' </summary>
    Private Sub deviceCommunicationObject_SetToolBarStatusCommObj() Handles deviceCommunicationObject.SetToolBarStatusCommObj
        Try
            ' Unlike the data handlers, a failure here is logged and swallowed, so a toolbar
            ' refresh error never reaches the device communication code.
            _ITestGuideView.SetToolBarStatus()


        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while setting the status..." & DateTime.Now.ToString & "\n " & ex.StackTrace, EnumMessageType.ERR)

        End Try
    End Sub

    ''' <summary>
    ''' Set Zeroing
    ''' </summary>
    Private Sub deviceCommunicationObject_Zeroing() Handles deviceCommunicationObject.Zeroing

        Try


        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while setting the status..." & DateTime.Now.ToString & "\n " & ex.StackTrace, EnumMessageType.ERR)

        End Try
    End Sub

    ''' <summary>
    ''' Live results given from DeviceCommunication
    ''' </summary>
    ''' <param name="objTestGuideResultsList"></param>
    ''' <remarks></remarks>
    Private Sub objDeviceCommunication_Update(ByVal objTestGuideResultsList As List(Of TestGuideResults), ByVal objTotalParamList As List(Of TestGuideResults), ByVal startTest As Double, ByVal endTest As Double) Handles deviceCommunicationObject.Update

        Try
            ' Throw with no operand rethrows the same exception with its stack, so a failure
            ' in the view reaches the code in DeviceCommunication that raised Update. The
            ' catch blocks are tried in order, so GasFlowAnalyzerException and COMException
            ' must stay above Exception.
            _ITestGuideView.LoadTestResult(objTestGuideResultsList, objTotalParamList, startTest, endTest)

        Catch obGasFlowAnalyzerExceptionAnalyzerException As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "20966::Error while communicating to the device." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & obGasFlowAnalyzerExceptionAnalyzerException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "20966::Error while communicating to the device." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "20966::Error while communicating to the device." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Get the Test guideview
    ''' </summary>
    ''' <param name="objTestGuideView"></param>
    ''' <remarks></remarks>
    Public Sub Initialize(ByVal objTestGuideView As ITestGuideView)
        _ITestGuideView = objTestGuideView
    End Sub

    ''' <summary>
    ''' Live results given from DeviceCommunication for graph update
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub objDeviceCommunication_UpdateGraph(ByVal _objGraphsValues As GraphParameters, ByVal brdetect As Boolean, ByVal fzero As Boolean, ByVal calibration As Boolean) Handles deviceCommunicationObject.UpdateGraph
        Try
            ' As with Update, any exception from the view is logged and rethrown to the code
            ' that raised UpdateGraph.
            _ITestGuideView.LoadGraphData(_objGraphsValues, brdetect, fzero, calibration)
        Catch obGasFlowAnalyzerExceptionAnalyzerException As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "20966::Error while communicating to the device." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & obGasFlowAnalyzerExceptionAnalyzerException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "20966::Error while communicating to the device." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "20966::Error while communicating to the device." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub

    Public Sub SetZeroingModeToDevice(ByVal zeroingMode As String, ByVal manualZeroMode As String, ByVal VTMobile As Boolean)
        'to set the zeroing mode to the device 
        deviceCommunicationObject.setZeroingModeToDevice(zeroingMode, manualZeroMode, VTMobile)
    End Sub

    ''' <summary>
    ''' Live results given from DeviceCommunication for Trend update
    ''' </summary>
    ''' <param name="objTestGuideResultsList"></param>
    ''' <remarks></remarks>
    Private Sub deviceCommunicationObject_UpdateTrend(ByVal objTestGuideResultsList As Object, ByVal IERatioValue As Double, Optional ByVal stackedValueCalculated As Double = 0) Handles deviceCommunicationObject.UpdateTrend
        Try
            ' DirectCast throws InvalidCastException unless the object is a List(Of
            ' TestGuideResults), which is then logged under the 20965 message. Nothing passes
            ' through to LoadTrendData.
            _ITestGuideView.LoadTrendData(DirectCast(objTestGuideResultsList, System.Collections.Generic.List(Of PlugInDTO.TestGuideResults)), IERatioValue, stackedValueCalculated)


        Catch obGasFlowAnalyzerExceptionAnalyzerException As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "20971::Exception while sending or receiving data." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & obGasFlowAnalyzerExceptionAnalyzerException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "20971::Exception while sending or receiving data." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        Try
            ' commonClassObject must be set here, because both translate methods call
            ' LanguageSet on it without a null check.
            dataServiceObject = DataService.DataServiceObject
            commonClassObject = New PlugInConstants()


        Catch obGasFlowAnalyzerExceptionAnalyzerException As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while initializing the components." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & obGasFlowAnalyzerExceptionAnalyzerException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while initializing the components." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while initializing the components." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Creating object for Itest guide view
    ''' </summary>
    ''' <param name="objTestGuideView"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal objTestGuideView As ITestGuideView)
        Try
            ' The translate methods use this field, not _ITestGuideView, so a presenter built
            ' with the parameterless constructor throws NullReferenceException in
            ' TranslateTestGuideControls and TranslateTestStatus. That exception is logged and
            ' rethrown.
            Me.ITestGuideViewObject = objTestGuideView
            dataServiceObject = DataService.DataServiceObject
            commonClassObject = New PlugInConstants()
        Catch obGasFlowAnalyzerExceptionAnalyzerException As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while initializing the components." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & obGasFlowAnalyzerExceptionAnalyzerException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while initializing the components." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while initializing the components." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Initialezes the controls that are present in Test Guide
    ''' </summary>
    ''' <param name="value">Business object of user preference</param>
    ''' <remarks></remarks>
    Public Function LoadControls(ByVal value As Object) As String
        Dim Index As Integer
        'In Preference we have option of calibration so we need to set that value here to the control
        If Not value Is Nothing Then
            ' value is declared As Object, so Configuration.PreferenceObject is resolved at
            ' run time. A value without that member throws MissingMemberException, and a
            ' result that is not an IPreference throws InvalidCastException.
            PreferenceEntity = value.Configuration.PreferenceObject
            If Not PreferenceEntity Is Nothing Then
                ' Only the exact name "VTPlus" reads the VTPlus settings. Any other name,
                ' including an empty one, reads the VTMobile settings.
                If Me.DeviceConnected = "VTPlus" Then
                    ' The loop does not stop at a match, so if several entries share the
                    ' SetValue ID, the last one's DisplayName wins. An empty ListValue skips
                    ' the loop, and a ListValue of Nothing throws on Length.
                    For Index = 0 To PreferenceEntity.VentilatorTestSettingsField.VTPlus.ZeroingMode.ListValue.Length - 1
                        If PreferenceEntity.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue = PreferenceEntity.VentilatorTestSettingsField.VTPlus.ZeroingMode.ListValue(Index).ListValueID Then
                            preferenceMode = PreferenceEntity.VentilatorTestSettingsField.VTPlus.ZeroingMode.ListValue(Index).DisplayName
                        End If
                    Next

                Else
                    For Index = 0 To PreferenceEntity.VentilatorTestSettingsField.VTMobile.ZeroingMode.ListValue.Length - 1
                        If PreferenceEntity.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue = PreferenceEntity.VentilatorTestSettingsField.VTMobile.ZeroingMode.ListValue(Index).ListValueID Then
                            preferenceMode = PreferenceEntity.VentilatorTestSettingsField.VTMobile.ZeroingMode.ListValue(Index).DisplayName
                        End If
                    Next
                End If

            End If

            ' preferenceMode is a field, so when no entry matches or PreferenceEntity is
            ' Nothing, the mode found by an earlier call is returned again. It is "" only
            ' before any match. Nothing is returned only when value itself is Nothing. The
            ' name is returned untranslated: the test guide compares it with "Manual" and
            ' "Automatic".
            Return preferenceMode
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Translate the controls in Test Guide
    ''' </summary>
    ''' <param name="caption">The title of the Test Guide.</param>
    ''' <remarks></remarks>
    Public Sub TranslateTestGuideControls(ByVal caption As String)
        Try
            'String 20900 
            ITestGuideViewObject.AbortLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20900::Abort")
            'String 20905
            ITestGuideViewObject.NALabel = commonClassObject.LanguageSet.Translate("VTPlus", "20905::NA")
            'String 20902
            ITestGuideViewObject.NextLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20902::Next")
            'String 20908
            ITestGuideViewObject.PauseLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20908::Pause")
            'String 20901
            ITestGuideViewObject.PreviousLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20901::Previous")
            'String 20906
            ITestGuideViewObject.SkipLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20906::Skip")
            'String 20904
            ITestGuideViewObject.StartLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20904::Start")
            'String 20903
            ITestGuideViewObject.StopLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20903::Stop")
            'String 20907
            ITestGuideViewObject.ToolsLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20907::Tools")
            'String 20972
            If commonClassObject.LanguageSet.Translate("VTPlus", caption) _
                 .Equals(commonClassObject.LanguageSet.Translate("VTPlus", "20972::SELMETRA BIOMEDICAL TEST GUIDE")) Then
                ITestGuideViewObject.TestguideTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20972::SELMETRA BIOMEDICAL TEST GUIDE")
            Else
                ITestGuideViewObject.TestguideTitle = caption
            End If

            ITestGuideViewObject.ManualZeroLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20304::Manual Zero")
            ITestGuideViewObject.ZeroAllLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20142::Zero All")
            ITestGuideViewObject.ZeroFlowLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20143::Zero Flow")
            ITestGuideViewObject.ZeroHighPressureLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20144::Zero High Pressure")
            ITestGuideViewObject.ZeroLowPressureLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20145::Zero Low Pressure")
            ITestGuideViewObject.ZeroCalibrationO2SensorLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20147::Zero/Calibration O2% Sensor")
            'String 20308
            ITestGuideViewObject.AutoZeroTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20308::Auto Zero")
            'String 20306
            ITestGuideViewObject.FlowPortTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20306::Flow Port/Sensor")
            'String 20307
            ITestGuideViewObject.CorrectionModeTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20307::Correction Mode")
            'String 20308
            ITestGuideViewObject.AutoZeroTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20308::Auto Zero")
            'String 20309
            ITestGuideViewObject.MinimumValueTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20309::Minimum Value")
            'String 20310
            ITestGuideViewObject.MaximumValueTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20310::Maximum Value")
            'String 20311
            ITestGuideViewObject.ElapsedTimeTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20311::Elapsed Time")
            'String 20312
            ITestGuideViewObject.RemainingTimeTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20312::Remaining Time")
        Catch obGasFlowAnalyzerExceptionAnalyzerException As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while translating the controls of the Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & obGasFlowAnalyzerExceptionAnalyzerException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while translating the controls of the Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while translating the controls of the Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Translate the Test status which is visible in Test guide toolstrip
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub TranslateTestStatus()
        Try
            ITestGuideViewObject.TestStatusLabel = commonClassObject.LanguageSet.Translate("VTPlus", "20960::Test in progress, press stop.")
        Catch obGasFlowAnalyzerExceptionAnalyzerException As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while translating the controls of the Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & obGasFlowAnalyzerExceptionAnalyzerException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while translating the controls of the Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.ERR)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while translating the controls of the Test Guide." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERR)
            Throw
        End Try
    End Sub
End Class

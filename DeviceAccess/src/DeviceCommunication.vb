' Drives a serial-attached measuring device through one DeviceConfiguration instance: it stores
' the test setup, opens a data, gas-settings or zeroing link, and writes fixed hex command strings
' to end or reset a session. The three start methods follow the same order: keep the default
' results and setup, pass the setup to AssignFullBreathValues, give the first non-null test object
' to DeviceHelper, open the link, then copy strVersion into VersionNo. Every WriteData call passes
' the same shared framing and version fields, so these must be set before any write. CommandType
' is shared by all instances, and each write sets it just before calling WriteData.
Imports Common
Imports PlugInDTO
Imports PlugInBO
Imports ansurCore
Imports System.Math
Imports System.Threading.Thread
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.IO.Ports

Partial Public Class DeviceCommunication

#Region "Variable_Declaration"
    ''' <summary>
    ''' Owns the serial port and performs every read and write in this class, so its port state
    ''' decides whether ResetCalc does anything.
    ''' </summary>
    Private WithEvents deviceConfigurationObject As DeviceConfiguration = New DeviceConfiguration()
    Public Event GetDeviceData As GetDeviceDataEventHandler

    Private deviceHelperObj As DeviceHelper = New DeviceHelper
    ''' <summary>
    ''' Held as Object, so members such as FullBreathObject are resolved by late binding at run
    ''' time; a setup object lacking them fails only when the start methods reach that member.
    ''' </summary>
    Private configDataObj As Object = New Object()
    Private writeCommandDelay As Integer
    Private preferenceObj As Preference = New Preference()
    ''' <summary>
    ''' Shared fields below are common to every instance; changing one, for example CommandType or a
    ''' framing offset, affects writes made by any other DeviceCommunication object.
    ''' </summary>
    Public Shared commandObject As Object
    Public Shared IBEDeviceSettings As IDeviceSettings
    Public iWriteTimeOut As Integer
    Private mdiDataLinkChk As Boolean
    Private mvtiState As VTIState
    Private gtranslateobj As ansurCore.GTranslate = New GTranslateClass

    ''' <summary>
    ''' Version numbers and framing offsets are passed unchanged to every WriteData call, so they
    ''' must be set before the first write.
    ''' </summary>
    Public Shared VTPlusVersionno As Integer
    Public Shared VTMobileVersionno As Integer
    Public Shared intCarriageReturn As Integer
    Public Shared intCommandStart As Integer
    Public Shared strReadTimeOut As Integer
    Public Shared strWriteTimeOut As Integer
    Public Shared intParameterStart As Integer
    Public Shared intStatusStart As Integer
    Public Shared intSignalString As Integer
    ''' <summary>
    ''' Shared serial settings used when ResetCalc reopens the port; siport holds the port name it
    ''' reopens.
    ''' </summary>
    Public Shared BaudRate As String
    Public Shared Parity As Parity
    Public Shared DataBits As Integer
    Public Shared StopBits As StopBits
    Public VersionNo As String
    Private siport As String

    Public Shared iByteRange As Integer
    Public ILeakDTOObject As ILeakTest
    Public IPreferenceDTOObject As IPreference
    Private bDeviceCheck As Boolean
    Public Shared CommandType As String

    Public IFullBreathDTOObject As IFullBreathParameterTest
    Public IContinuousFlowTestDTOObject As IContinuousFlowTest

    ''' <summary>
    ''' Result and graph buffers for test guide output; the methods shown here do not fill them.
    ''' </summary>
    Private testGuideResultsListObj As List(Of TestGuideResults) = New List(Of TestGuideResults)
    Private testGuideObj As TestGuideResults
    Private graphValuesObj As GraphValues
    Private graphsValuesListObj As List(Of GraphParameters) = New List(Of GraphParameters)()
    Private IGraphValuesobj As IGraphValues
    Private graphParametersObj As GraphParameters
    Private pluginConstantsObj As PlugInConstants = New PlugInConstants()

    Public Event Update As UpdateEventHandler
    Public Event GetDefaultTestGuideValues As GetDefaultTestGuideValuesEventHandler
    Public Event UpdateTrend As UpdateTrendEventHandler
    Public Event UpdateGraph As UpdateGraphEventHandler
    Public Event SetToolBarStatusCommObj As SetToolBarStatusCommObjEventHandler
    Private defaultresultobj As List(Of TestGuideResults)
    Private deviceName As String
    Public ManualZeroSignal As String
    Public Shared IsManualZeroStarted As Boolean
    Public SelectComCheck As Boolean = True
    Public errormsg As Boolean
    Public Shared filteringMode As Integer
    Public Shared VT305Versionno As Integer

#End Region

    Public Event Zeroing As ZeroingEventHandler
#Region "Windows API"

    ''' <summary>
    ''' DLL Import from Kernal 32 to get Current Thread
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Declare Function GetCurrentThread Lib "kernel32" () As IntPtr
    ''' <summary>
    ''' DLL Import from Kernal 32 to set Thread Priority
    ''' </summary>
    ''' <param name="hThread"></param>
    ''' <param name="nPriority"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Declare Function SetThreadPriority Lib "Kernel32" (ByVal hThread As IntPtr, ByVal nPriority As Integer) As Integer

#End Region

#Region "Vti Interface Implementation"

    ''' <summary>
    ''' At Creation of Object set state to Not connected
    ''' </summary>
    ''' <remarks></remarks>
    Sub CVTPlus()
        Try
            ' Marks a new session as not connected; StopTest moves the state to idle, and
            ' EndRemote moves it to disconnecting.
            Me.mvtiState = VTIState.evtiNotConnected
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub

    ''' <summary>
    ''' Get Connected Device Name(VT3, VT305)
    ''' </summary>
    ''' <value></value>
    ''' <returns>DeviceName</returns>
    ''' <remarks></remarks>
    ReadOnly Property ConnectedDeviceName() As String
        Get
            ' The mobile flag is checked first, so it wins when both flags are set; when neither
            ' is set, the third name is the default.
            If (DeviceConfiguration.bVTMobile = True) Then
                Return "VTMobile"
            Else
                If (DeviceConfiguration.bVT305 = True) Then
                    Return "VT305"
                Else
                    Return "VTPlus"
                End If
            End If
        End Get
    End Property

    Public ReadOnly Property BufferCount() As Long
        Get

        End Get
    End Property

    ''' <summary>
    ''' Stop Test
    ''' write a stop command and clsoe the port
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub StopTest()
        ' Returns the state to idle and drops the thread priority before closing the port; any
        ' exception here is caught and not rethrown.
        Try
            mvtiState = VTIState.evtiidle
            SetThreadPri(Priority.idle)
            deviceConfigurationObject.ClosePort()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub ResetCalc()
        Try
            ' Does nothing unless the port is already open, so a reset never opens a closed port.
            If deviceConfigurationObject.commPortObj.IsOpen Then
                ' Ends the running session first, then closes and reopens the port with the shared
                ' settings so the writes that follow start on a freshly opened port.
                EndRemote()
                deviceConfigurationObject.ClosePort()
                deviceConfigurationObject.OpenPort(siport, BaudRate, Parity, DataBits, StopBits, strReadTimeOut, strWriteTimeOut)

                ' Reopening can fail without throwing, so the open state is checked again before
                ' any reset command is written.
                If deviceConfigurationObject.commPortObj.IsOpen Then
                    ' The first reset command is written at 2400 baud, and the rate is raised to
                    ' 38400 only after that write returns; changing this order would send the ping
                    ' at the wrong rate.
                    deviceConfigurationObject.commPortObj.BaudRate = "2400"
                    Dim Operation As String = "3A4705860D"
                    CommandType = "PING"
                    deviceConfigurationObject.WriteData(Operation, "250", iWriteTimeOut, configDataObj, intCommandStart, intCarriageReturn, intParameterStart, intStatusStart, intSignalString, bDeviceCheck, CommandType, defaultresultobj, VTPlusVersionno, VTMobileVersionno, VT305Versionno)
                    deviceConfigurationObject.commPortObj.BaudRate = "38400"

                    ' CommandType is switched before the second write so WriteData handles that
                    ' exchange as a session end rather than a ping.
                    CommandType = "SerialEnd"

                    Dim ResponseOperation As String = "3A4D0633C00D"
                    deviceConfigurationObject.WriteData(ResponseOperation, "250", iWriteTimeOut, configDataObj, intCommandStart, intCarriageReturn, intParameterStart, intStatusStart, intSignalString, bDeviceCheck, CommandType, defaultresultobj, VTPlusVersionno, VTMobileVersionno, VT305Versionno)

                End If

            End If

        Catch exc As GasFlowAnalyzerException
            ' Each catch logs the same message with a current-culture timestamp and the stack
            ' trace, then rethrows with Throw, which keeps the original stack; the specific types
            ' are listed before Exception so they match first.
            LogMessages(Me, ("20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exc.StackTrace), EnumMessageType.Errors)
            Throw
        Catch comExc As COMException
            LogMessages(Me, ("20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & comExc.StackTrace), EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogMessages(Me, ("20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace), EnumMessageType.Errors)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Start Remote related objects are passed
    ''' </summary>
    ''' <param name="objCustomSetUp"></param>
    ''' <param name="defaultresult"></param>
    ''' <param name="SelectedPortName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function StartRemote(ByVal objCustomSetUp As Object, ByVal defaultresult As List(Of TestGuideResults), ByVal SelectedPortName As String) As AnsurTypeLib.IMTIData

        Try
            ' Keeps the default results so later writes, including EndRemote and ResetCalc, pass
            ' the same list to WriteData.
            defaultresultobj = defaultresult
            Me.configDataObj = objCustomSetUp
            ' The setup is given to the configuration object before the link opens, so its full
            ' breath values are in place for the first exchange.
            deviceConfigurationObject.AssignFullBreathValues(configDataObj)

            ' Only the first non-null test object is handed to the helper, in the order full
            ' breath, leak, continuous flow; nothing is cleared, so an object set by an earlier
            ' call stays on the helper.
            If configDataObj.FullBreathObject IsNot Nothing Then
                deviceHelperObj.FullBreathObject = configDataObj.FullBreathObject
            ElseIf configDataObj.LeakTestObject IsNot Nothing Then
                deviceHelperObj.LeakTestObject = configDataObj.LeakTestObject
            ElseIf configDataObj.ContinuousFlowTestObject IsNot Nothing Then
                deviceHelperObj.ContinuousFlowTestObject = configDataObj.ContinuousFlowTestObject
            End If


            ' Opens the data link with the stored setup; VersionNo is copied only after this
            ' returns, so it reflects what the configuration object holds after opening.
            OpenDataLink(configDataObj, SelectedPortName)

            ' If the open throws, this line is skipped and VersionNo keeps its earlier value.
            Me.VersionNo = deviceConfigurationObject.strVersion

        Catch exc As GasFlowAnalyzerException
            LogMessages(Me, ("20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exc.StackTrace), EnumMessageType.Errors)
            Throw
        Catch comExc As COMException
            LogMessages(Me, ("20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & comExc.StackTrace), EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogMessages(Me, ("20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace), EnumMessageType.Errors)
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Set Gas Setting Related Value to DeviceA
    ''' </summary>
    ''' <param name="objCustomSetUp"></param>
    ''' <param name="defaultresult"></param>
    ''' <param name="SelectedPortName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SetGasSettingsToDeviceRemote(ByVal objCustomSetUp As Object, ByVal defaultresult As List(Of TestGuideResults), ByVal SelectedPortName As String, ByVal isRunning As Boolean) As AnsurTypeLib.IMTIData
        ' Same setup steps as StartRemote, but the link is opened for sending gas settings, and
        ' isRunning is passed through to say whether a test is already in progress.
        Try
            defaultresultobj = defaultresult
            Me.configDataObj = objCustomSetUp
            deviceConfigurationObject.AssignFullBreathValues(configDataObj)

            If configDataObj.FullBreathObject IsNot Nothing Then
                deviceHelperObj.FullBreathObject = configDataObj.FullBreathObject
            ElseIf configDataObj.LeakTestObject IsNot Nothing Then
                deviceHelperObj.LeakTestObject = configDataObj.LeakTestObject
            ElseIf configDataObj.ContinuousFlowTestObject IsNot Nothing Then
                deviceHelperObj.ContinuousFlowTestObject = configDataObj.ContinuousFlowTestObject
            End If


            OpenDataforGasSettings(configDataObj, SelectedPortName, isRunning)

            Me.VersionNo = deviceConfigurationObject.strVersion

        Catch exc As GasFlowAnalyzerException
            LogMessages(Me, ("20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exc.StackTrace), EnumMessageType.Errors)
            Throw
        Catch comExc As COMException
            LogMessages(Me, ("20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & comExc.StackTrace), EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogMessages(Me, ("20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace), EnumMessageType.Errors)
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Same setup steps as StartRemote, but the link is opened for zeroing, with isRunning passed
    ''' through unchanged.
    ''' </summary>
    Public Function StartZeroingRemote(ByVal objCustomSetUp As Object, ByVal defaultresult As List(Of TestGuideResults), ByVal SelectedPortName As String, ByVal isRunning As Boolean) As AnsurTypeLib.IMTIData

        Try
            defaultresultobj = defaultresult
            Me.configDataObj = objCustomSetUp
            deviceConfigurationObject.AssignFullBreathValues(configDataObj)

            If configDataObj.FullBreathObject IsNot Nothing Then
                deviceHelperObj.FullBreathObject = configDataObj.FullBreathObject
            ElseIf configDataObj.LeakTestObject IsNot Nothing Then
                deviceHelperObj.LeakTestObject = configDataObj.LeakTestObject
            ElseIf configDataObj.ContinuousFlowTestObject IsNot Nothing Then
                deviceHelperObj.ContinuousFlowTestObject = configDataObj.ContinuousFlowTestObject
            End If


            OpenDataforZeroingLink(configDataObj, SelectedPortName, isRunning)

            Me.VersionNo = deviceConfigurationObject.strVersion

        Catch exc As GasFlowAnalyzerException
            LogMessages(Me, ("20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exc.StackTrace), EnumMessageType.Errors)
            Throw
        Catch comExc As COMException
            LogMessages(Me, ("20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & comExc.StackTrace), EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            LogMessages(Me, ("20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace), EnumMessageType.Errors)
            Throw
        End Try

    End Function


    ''' <summary>
    ''' Write a 4F command to stop measurement
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EndRemote()
        Try

            ' The state is set to disconnecting before the write, so it stays that way even if the
            ' write throws.
            Me.mvtiState = VTIState.evtiDisconnecting

            Dim Operation As String = "3A4D0658E50D"
            CommandType = "SerialEnd"
            ' StopCheck is a shared flag raised only for the duration of this stop write; if
            ' WriteData throws, the reset on the following lines is skipped and the flag stays
            ' True.
            DeviceConfiguration.StopCheck = True
            ' Sent with CommandType set to SerialEnd, the same type ResetCalc uses for its final
            ' write.
            deviceConfigurationObject.WriteData(Operation, "250", iWriteTimeOut, configDataObj, intCommandStart, intCarriageReturn, intParameterStart, intStatusStart, intSignalString, bDeviceCheck, CommandType, defaultresultobj, VTPlusVersionno, VTMobileVersionno, VT305Versionno)
            DeviceConfiguration.StopCheck = False

        Catch Ex As Exception
            Throw Ex
        End Try

    End Sub

    ''' <summary>
    ''' Set Data Link Mode
    ''' </summary>
    ''' <param name="iLinkMode"></param>
    ''' <remarks></remarks>
    Public Sub SetDataLinkMode(ByVal iLinkMode As Long)

    End Sub

#End Region

End Class

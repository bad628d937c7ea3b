' Relays events from the deviceConfigurationObject field to this class's own events, passing each
' argument through unchanged so that callers can subscribe to DeviceCommunication instead of the
' configuration object. It also exposes settable state kept in fields declared elsewhere in the
' class: the plug-in test and preference objects, the filtering mode and the manual zero signal.
' VTIState and the delegate types define the connection states and the event signatures the relays
' use. Each relay runs synchronously on the thread that raised the original event, so an exception
' thrown by a subscriber travels back to that raiser.
Option Strict Off
Option Explicit On

Imports System
Imports System.Threading
Imports PlugInBO
Imports PlugInDTO
Imports System.Collections.Generic

Partial Public Class DeviceCommunication

    '---------------------------------------------------------------------------------------
    '**********************************************************************************
    '*
    '*                             Public Members.
    '*
    '************************************************************************************/
    '************************************************************************************
    '*                               Master Members.

    '****************************************************************************************
    'Public definition for VTI Status Codes
    '****************************************************************************************

    Public Enum VTIState
        evtiNotConnected = 0
        evtiConnecting = 1
        evtiidle = 2
        evtiBusy = 3
        evtiPerformingTest = 4
        evtiDisconnecting = 5
    End Enum

#Region "Declaration of Constants"

#End Region

#Region " DeclarationOfEvents "
    ''' <summary>
    ''' Each signature matches the parameters of one relay handler below, so that handler can
    ''' forward its arguments one to one.
    ''' </summary>
    Public Delegate Sub GetDefaultTestGuideValuesEventHandler()
    Public Delegate Sub GetDeviceDataEventHandler(ByVal deviceConfig As DeviceConfiguration)
    Public Delegate Sub SetToolBarStatusCommObjEventHandler()
    Public Delegate Sub UpdateEventHandler(ByVal objTestGuideResultsList As List(Of TestGuideResults), ByVal paramlist As List(Of TestGuideResults), ByVal startTest As Double, ByVal endTest As Double)
    Public Delegate Sub UpdateGraphEventHandler(ByVal graphsValuesObj As GraphParameters, ByVal brdetect As Boolean, ByVal fzero As Boolean, ByVal calibrate As Boolean)
    Public Delegate Sub UpdateTrendEventHandler(ByVal objTestGuideResultsList As List(Of TestGuideResults), ByVal IERatioValue As Double, ByVal stackedValueCalculated As Double)
    Public Delegate Sub ZeroingEventHandler()

#End Region

#Region "Properties"

    ''' <summary>
    ''' Returns True only when byteVal equals iByteRange exactly; for example, if iByteRange held
    ''' 10, FindByte(10) gives True and FindByte(11) gives False.
    ''' </summary>
    Public Function FindByte(ByVal byteVal As Byte) As Boolean
        Try
            If byteVal = iByteRange Then
                Return True
            Else
                Return False
            End If
        Catch e As Exception
            Throw e
        End Try
    End Function

    ''' <summary>
    ''' The getter and setter pass the same reference through the backing field, so readers get
    ''' whatever object the business layer last assigned, and Nothing is accepted without a check.
    ''' </summary>
    Public Property FullBreathObject() As IFullBreathParameterTest 'For getting the PlugInObject from the BL class

        Get
            FullBreathObject = IFullBreathDTOObject
        End Get
        Set(ByVal Value As IFullBreathParameterTest)
            IFullBreathDTOObject = Value
        End Set

    End Property

    Public Property LeakTestObject() As ILeakTest 'For getting the PlugInObject from the BL class

        Get
            LeakTestObject = ILeakDTOObject
        End Get
        Set(ByVal Value As ILeakTest)
            ILeakDTOObject = Value
        End Set

    End Property

    Public Property ContinuousFlowTestObject() As IContinuousFlowTest 'For getting the PlugInObject from the BL class

        Get
            ContinuousFlowTestObject = IContinuousFlowTestDTOObject
        End Get
        Set(ByVal Value As IContinuousFlowTest)
            IContinuousFlowTestDTOObject = Value
        End Set

    End Property

    Public Property PreferenceObject() As IPreference 'For getting the PlugInObject from the BL class

        Get
            PreferenceObject = IPreferenceDTOObject
        End Get
        Set(ByVal Value As IPreference)
            IPreferenceDTOObject = Value
        End Set

    End Property

    ''' <summary>
    ''' Changes the priority of the calling thread only, so it has to be called on the thread whose
    ''' scheduling should change.
    ''' </summary>
    Private Sub SetThreadPri(ByVal iPriority As Long)
        Dim hThread As Long
        Dim iRet As Long

        'Get a handle to the current thread.
        hThread = GetCurrentThread()

        'Raise the thread priority.
        iRet = SetThreadPriority(hThread, iPriority)

    End Sub

    'Event from DeviceCommunication to DeviceConfig
    Private Sub deviceCommunication_Datagrid(ByVal testGuideResultsListObj As System.Collections.Generic.List(Of PlugInDTO.TestGuideResults), ByVal totalParamlist As System.Collections.Generic.List(Of PlugInDTO.TestGuideResults), ByVal startTest As Double, ByVal endTest As Double) Handles deviceConfigurationObject.Datagrid
        Try
            ' The lists are reference types, so subscribers receive the same list objects the
            ' configuration object raised and any changes they make are visible to it.
            RaiseEvent Update(testGuideResultsListObj, totalParamlist, startTest, endTest)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    'Event from DeviceCommunicationObj to DeviceConfig
    Private Sub deviceConfigurationObject_GetDefaultTestGuideValues() Handles deviceConfigurationObject.GetDefaultTestGuideValues
        Try
            RaiseEvent GetDefaultTestGuideValues()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    'Event from DeviceCommunicationObj to DeviceConfig
    Private Sub deviceCommunication_GraphValues(ByVal graphsValuesObj As GraphParameters, ByVal brdetect As Boolean, ByVal fzero As Boolean, ByVal calibration As Boolean) Handles deviceConfigurationObject.GraphValues
        Try
            ' The incoming calibration parameter becomes the event's calibrate argument, so the
            ' four arguments must stay in the order UpdateGraphEventHandler declares.
            RaiseEvent UpdateGraph(graphsValuesObj, brdetect, fzero, calibration)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub setZeroingModeToDevice(ByVal zeroingMode As String, ByVal manualZeroMode As String, ByVal VTMobile As Boolean)
        'set zeroing mode
        If Not String.IsNullOrEmpty(manualZeroMode) Then
            ManualZeroSignal = manualZeroMode
        Else
            ManualZeroSignal = Nothing
        End If
    End Sub

    'Event from DeviceCommunicationObj to DeviceConfig
    Private Sub deviceConfigurationObject_SetToolBarStatus() Handles deviceConfigurationObject.SetToolBarStatus
        RaiseEvent SetToolBarStatusCommObj()
    End Sub

    'Event from DeviceCommunicationObj To DeviceConfig
    Private Sub deviceCommunicationObj_updateTrendVal(ByVal objTestGuideResultsList As System.Collections.Generic.List(Of PlugInDTO.TestGuideResults), ByVal IERatioValue As Double, Optional ByVal stackedValueCalculated As Double = 0) Handles deviceConfigurationObject.updateTrendVal
        ' If this handler is called directly without the last argument, stackedValueCalculated
        ' defaults to 0 and that 0 is forwarded to UpdateTrend subscribers.
        RaiseEvent UpdateTrend(objTestGuideResultsList, IERatioValue, stackedValueCalculated)
    End Sub

    Public Sub GetDeviceDataComm()

    End Sub

#End Region

    ''' <summary>
    ''' Reads and writes filteringMode directly with no range check, so any Integer value is
    ''' accepted and returned unchanged.
    ''' </summary>
    Public Property FilterMode() As Integer
        Get
            Return filteringMode
        End Get

        Set(ByVal filter As Integer)
            filteringMode = filter
        End Set
    End Property



End Class

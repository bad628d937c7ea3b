' Manages one serial-port connection and the running statistics for one device test. OpenPort
' configures and opens commPortObj and records any failure in PlugInConstants, and ClosePort
' closes and disposes it. AssignFullBreathValues takes a late-bound configuration object and
' creates a new DeviceCommunication. It passes that object the test settings and preferences for
' the test id it finds, then resizes and zeroes the MaxMinAvg and GMaxMinAvg statistics arrays.
' Many fields are Shared, so their values are common to every instance of the class rather than
' kept per connection.
Option Explicit On
Imports System.Windows.Forms
Imports System.IO.Ports
Imports Common
Imports PlugInDTO

Partial Public Class DeviceConfiguration

    Public flagTVE As Boolean = False
    Public flagIPP As Boolean = False
    Public flagPEEP As Boolean = False
    ''' <summary>
    ''' Created once with the instance, and reused by every OpenPort call, which disposes and
    ''' reconfigures this same object rather than replacing it.
    ''' </summary>
    Public commPortObj As New SerialPort
    ''' <summary>
    ''' Declared WithEvents, so any handlers for this object become active only when a port is
    ''' assigned to it; OpenPort only configures commPortObj, not this field.
    ''' </summary>
    Public WithEvents EventCommObj As SerialPort
    Private typeObj As MessageType
    Private sBaudRate As String = String.Empty
    Public Shared smsg As String

    Private deviceCommuncationObj As DeviceCommunication
    Private deviceHelperobj As DeviceHelper
    Public Shared FirstCounter As Integer
    Private configDataObject As Object
    Private byteList As List(Of Byte) = New List(Of Byte)()
    ''' <summary>
    ''' Shared, so every instance uses one list; OpenPort clears it on each call.
    ''' </summary>
    Public Shared RefStByteList As List(Of Byte) = New List(Of Byte)()
    Private commandObjectObj As Object
    Private IGraphValues As PlugInDTO.IGraphValues
    Public Shared iSerialNumberStart As Integer = 101
    Public Shared iCarriageReturn As Integer
    Public versionNumber As Integer
    Private VTPlusVersionNumber As Integer
    Private VTMobileVersionNumber As Integer
    Public Shared iCommandStart As Integer
    Public Shared iParameterStart As Integer
    Public Shared startplotting As Boolean
    Public Shared iStatusStart As Integer
    Public Shared iStatusStartM As Integer
    Public Shared iSignalString As Integer
    Public Shared iByteRange As Integer
    Public Shared iEndRange As Integer
    Public Shared bDeviceCheck As Boolean
    Public Shared bVTMobile As Boolean
    Public strVersion As String = String.Empty
    Public Shared bVTPlus As Boolean
    Public Shared stackedValueCalculated As Double = 0.0
    Public Shared countForReferenceValue As Integer = 0
    Public Shared totalParametersselected As New List(Of TestGuideResults)

    Public Shared countBreathToStack As Integer = 0
    Public Shared incrementStackedIndex As Integer = 0
    Public Shared noofBreaths As Integer = 0

    Public Shared actualPressureValuecounter As Integer = 0
    Public Shared startParameter As Boolean = False
    Public Shared firstOccurence As Integer = 0
    Public Shared paramName As String = ""
    Public Shared countBreathDetected As Integer = 0

    Public Event Datagrid As DatagridEventHandler
    Public Event updateTrendVal As updateTrendValEventHandler
    Public Event GetDefaultTestGuideValues As GetDefaultTestGuideValuesEventHandler
    Public Event GraphValues As GraphValuesEventHandler
    Private testGuideResultsListObj As New List(Of TestGuideResults)
    Public defaultTestGuideResultListObj As New List(Of TestGuideResults)
    Private testGuideObj As New TestGuideResults
    Private graphParametersObj As GraphParameters
    Public defaultTestGuideObj As New TestGuideResults
    Public IFullBreathDTOObject As IFullBreathParameterTest

    Public ILeakDTOObject As PlugInDTO.ILeakTest

    Public iFlowPort As Integer
    Public iZeroMode As Integer
    Public iAmbientTemp As Integer
    Public iInspGasTemp As Integer
    Public Shared iCorrectionMode As Integer
    Public iExpGasTemp As Integer
    Public iExpGasViscosity As Integer
    Public iFilteringMode As Integer
    Public sBreathDetectMode As String
    Public iGasType As String
    Public dBreathDetectThreshold As Double
    Public dInspGasViscosity As Double
    Public dInspGasMolecularWgt As Double
    Public dInspRelHumidity As Double
    Public dExpGasMolecularWgt As Double
    Public dExpRelHumidity As Double
    Private graphsValuesListObj As New List(Of GraphParameters)
    Private IPreferenceEntityObject As IPreference
    Private dataServiceObject As PlugInBO.DataService
    Private dAvg As Double
    Private dMax As Double
    Private dMin As Double
    Private GAvg As Double
    Private GMax As Double
    Private GMin As Double
    Private ArrayIndex As Integer
    ''' <summary>
    ''' ArrayIndex is still zero when this initializer runs, so the array starts with one element
    ''' (index 0) until AssignFullBreathValues resizes it.
    ''' </summary>
    Private MaxMinAvg As DMaXMin() = New DMaXMin(ArrayIndex) {}
    ''' <summary>
    ''' An upper bound of 6 gives seven elements, indices 0 to 6; the reset loops in
    ''' AssignFullBreathValues touch only indices 1 to 6.
    ''' </summary>
    Private GMaxMinAvg As GMaxmin() = New GMaxmin(6) {}
    Private stackedIndex As Integer
    ''' <summary>
    ''' stackedIndex is zero at initialization, so this array starts with a single element.
    ''' </summary>
    Private StackedValue As Single() = New Single(stackedIndex) {}

    Private gtranslateobj As ansurCore.GTranslate = New ansurCore.GTranslate

    Public retryCount As Integer
    Private iBytes As Integer
    Private paramValue As Double = 0.0

    Private LowValue As String
    Private HighValue As String
    Public CommandTypeCheck As String
    Private unitConverterObj As New Common.UnitConverter
    Private testSetUpObj As AnsurTypeLib.ITestSetup ' Default test guide setup object.
    Private ansurTestElementObject As ansurCore.CTestElement
    Private miscLimitsObj As AnsurTypeLib.IStandardColl

    Public Event SetToolBarStatus As SetToolBarStatusEventHandler
    Private elapsedTimeUpdate As String
    Private actualPressureFirstValue As Double
    Private endPressure As Double
    Public Shared leakRate As String
    Public Property ElapsedTime() As String
        Get
            Return elapsedTimeUpdate
        End Get
        Set(ByVal value As String)
            elapsedTimeUpdate = value
        End Set
    End Property
    Public LC As String
    Public TVE As Double
    Public PEEP As Double
    Public IPP As Double
    Public volumeLost As String
    ''' <summary>
    ''' The property and the public Shared graphValue field read and write the same storage, so a
    ''' change through either one is seen through the other by all instances.
    ''' </summary>
    Public Shared Property GraphValuesData() As PlugInDTO.GraphValues
        Get
            Return graphValue
        End Get
        Set(ByVal value As PlugInDTO.GraphValues)
            graphValue = value
        End Set
    End Property
    Public Shared graphValue As PlugInDTO.GraphValues
    Public commonClassObject As Common.PlugInConstants

    Public check As Boolean = True
    Private breathDetect, flowzero, calibration As Boolean
    Private CountCheck As Boolean
    Private ITime As Double
    Private ETime As Double
    Private IERatioValue As Double
    Public Shared comReadstatus As Boolean
    Private Shared pressureDrop As String
    Public Shared StopCheck As Boolean
    Private prevCounter As Double
    Public Shared SerialNumber1 As Double
    Public Shared SerialNumber2 As Double
    Public Shared PrevdValue As Double
    Private firstCounterValue As Double


    Public Sub New()
        ' Fills the acknowledgement buffer from a hex string through HexToByte before any port
        ' work begins.
        mbAckData = HexToByte("0606060606060606060606060606060606")
        ' With the WithEvents field set to Nothing, none of its event handlers can run until a
        ' port object is assigned.
        EventCommObj = Nothing
    End Sub

    Public Property BaudRate() As String
        Get
            Return sBaudRate
        End Get
        Set(ByVal value As String)
            sBaudRate = value
        End Set
    End Property

    Public Property PreferenceEntity() As PlugInDTO.IPreference
        Get
            Return IPreferenceEntityObject
        End Get
        Set(ByVal value As PlugInDTO.IPreference)
            IPreferenceEntityObject = value
        End Set
    End Property

    Public Property DefaultTestGuideResults() As List(Of PlugInDTO.TestGuideResults)
        Get
            Return defaultTestGuideResultListObj
        End Get
        Set(ByVal value As List(Of PlugInDTO.TestGuideResults))
            defaultTestGuideResultListObj = value
        End Set
    End Property

    ''' <summary>
    ''' The property is Double but leakRate is a String, so each get and set goes through an
    ''' implicit conversion; reading a non-numeric string throws InvalidCastException.
    ''' </summary>
    Public Property LeakRateValue() As Double
        Get
            Return leakRate
        End Get
        Set(ByVal value As Double)
            leakRate = value
        End Set
    End Property
    ''' <summary>
    ''' volumeLost is also a String, so the same implicit String-to-Double conversion applies here.
    ''' </summary>
    Public Property VolumeLostValue() As Double
        Get
            Return volumeLost
        End Get
        Set(ByVal value As Double)
            volumeLost = value
        End Set
    End Property
    Public Property StackedVolumeValue() As Double
        Get
            Return stackedValueCalculated
        End Get
        Set(ByVal value As Double)
            stackedValueCalculated = value
        End Set
    End Property

    ''' <summary>
    ''' The argument is read late-bound (testelement.testid and the test objects), so a missing
    ''' member fails only at run time. A Nothing argument, or an id that matches none of the three
    ''' tests, leaves only a fresh DeviceCommunication without test settings. Any earlier one and
    ''' its data are discarded.
    ''' </summary>
    Public Sub AssignFullBreathValues(ByVal configDataObj As Object)
        Try

            deviceCommuncationObj = New DeviceCommunication

            If configDataObj IsNot Nothing Then
                If configDataObj.testelement.testid = PlugInConstants.FullBreadthParameterTestId Then
                    deviceCommuncationObj.FullBreathObject = configDataObj.FullBreathObject
                    ' Example: a list of 5 parameters gives ArrayIndex 5. ReDim Preserve
                    ' MaxMinAvg(5) then yields six elements, indices 0 to 5. The loop resets 0 to
                    ' 4, and element 5 keeps whatever it held before.
                    ArrayIndex = deviceCommuncationObj.FullBreathObject.ParameterSetting.ParameterList.Count
                    ' Preserve keeps the existing elements, so entries beyond the reset loop are
                    ' not cleared when the array grows or stays the same size.
                    ReDim Preserve MaxMinAvg(ArrayIndex)
                    For e As Integer = 0 To ArrayIndex - 1
                        MaxMinAvg(e).Current = 0
                        MaxMinAvg(e).IncrementIndex = 0
                    Next
                    ' This branch also clears GMax and GMin. The leak and continuous-flow branches
                    ' reset only GCurrent and GIncrementIndex, so their earlier maxima and minima
                    ' survive.
                    For j As Integer = 1 To 6
                        GMaxMinAvg(j).GCurrent = 0
                        GMaxMinAvg(j).GMax = 0
                        GMaxMinAvg(j).GMin = 0
                        GMaxMinAvg(j).GIncrementIndex = 0
                    Next
                    deviceCommuncationObj.PreferenceObject = configDataObj.PreferenceObject
                ElseIf configDataObj.testelement.testid = PlugInConstants.LeakTestId Then
                    deviceCommuncationObj.LeakTestObject = configDataObj.LeakTestObject
                    ' For the leak test the count comes from ParameterList.ParameterDetails rather
                    ' than from ParameterList itself.
                    ArrayIndex = deviceCommuncationObj.LeakTestObject.ParameterSetting.ParameterList.ParameterDetails.Count
                    ReDim Preserve MaxMinAvg(ArrayIndex)
                    For e As Integer = 0 To ArrayIndex - 1
                        ' Unlike the other two branches, the leak branch also zeroes Max and Min
                        ' for each parameter entry.
                        MaxMinAvg(e).Current = 0
                        MaxMinAvg(e).Max = 0
                        MaxMinAvg(e).Min = 0
                        MaxMinAvg(e).IncrementIndex = 0
                    Next
                    For j As Integer = 1 To 6
                        GMaxMinAvg(j).GCurrent = 0
                        GMaxMinAvg(j).GIncrementIndex = 0
                    Next

                    deviceCommuncationObj.PreferenceObject = configDataObj.PreferenceObject
                ElseIf configDataObj.testelement.testid = PlugInConstants.ContinuosFlowTestId Then
                    deviceCommuncationObj.ContinuousFlowTestObject = configDataObj.ContinuousFlowTestObject
                    ArrayIndex = deviceCommuncationObj.ContinuousFlowTestObject.ParameterSetting.ParameterList.Count
                    ReDim Preserve MaxMinAvg(ArrayIndex)
                    For e As Integer = 0 To ArrayIndex - 1
                        MaxMinAvg(e).Current = 0
                        MaxMinAvg(e).IncrementIndex = 0
                    Next
                    For j As Integer = 1 To 6
                        GMaxMinAvg(j).GCurrent = 0
                        GMaxMinAvg(j).GIncrementIndex = 0
                    Next
                    deviceCommuncationObj.PreferenceObject = configDataObj.PreferenceObject
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function OpenPort(ByVal sComPOrt As String, ByVal sBaudRate As String, ByVal Parity As System.IO.Ports.Parity, ByVal DataBits As Integer, ByVal StopBits As StopBits, ByVal iReadTimeOut As Integer, ByVal iWriteTimeOut As Integer) As Boolean
        Try
            ' Resets the shared stop flag, so a stop requested during an earlier session does not
            ' carry over into this one.
            StopCheck = False
            RefStByteList.Clear()
            ' Dispose closes any previously opened stream, so the settings below are applied to a
            ' closed port; ReadBufferSize in particular cannot be changed while the port is open.
            commPortObj.Dispose()
            commPortObj.PortName = sComPOrt
            ' BaudRate is an Integer property, so the string is converted implicitly. A
            ' non-numeric value throws here, is caught by the outer handler, and makes the
            ' function return False.
            commPortObj.BaudRate = sBaudRate
            commPortObj.Parity = Parity
            commPortObj.DataBits = DataBits
            commPortObj.StopBits = StopBits
            commPortObj.RtsEnable = True
            commPortObj.DtrEnable = True
            commPortObj.Handshake = System.IO.Ports.Handshake.None
            ' SerialPort raises DataReceived only once at least 25 bytes are waiting in the
            ' buffer. Smaller frames wait until more data arrives. Mono's SerialPort has no
            ' threshold (setting it throws), so it is left at its default there.
            If Type.GetType("Mono.Runtime") Is Nothing Then commPortObj.ReceivedBytesThreshold = 25
            ' The receive buffer is set to 10000 bytes.
            commPortObj.ReadBufferSize = 10000
            Try
                ' After the Dispose above, this check normally finds the port closed; it guards
                ' Open against an already-open port.
                If commPortObj.IsOpen Then
                    commPortObj.Close()
                End If
                commPortObj.Open()
                ' Success clears only IsErrorCOMPort. ExceptionCOMPortCount and IsErrorCOM1Port
                ' keep whatever earlier calls left in them.
                Common.PlugInConstants.IsErrorCOMPort = False

            Catch ex As Exception
                ' The COM1 flag is cleared first and set again only when the failing port name is
                ' exactly "COM1", so it always reflects the latest failure.
                Common.PlugInConstants.IsErrorCOM1Port = False
                ' Counts failed opens cumulatively across calls; nothing in this class resets it.
                Common.PlugInConstants.ExceptionCOMPortCount += 1
                If sComPOrt = "COM1" Then
                    Common.PlugInConstants.IsErrorCOM1Port = True
                End If
                ' Records which port failed, so callers can report it after getting False.
                Common.PlugInConstants.ErrorCOMPort = sComPOrt
                Common.PlugInConstants.IsErrorCOMPort = True

                LogClass.LogMessages(Me, ex.StackTrace & System.DateTime.Now.ToString & System.Environment.NewLine & ex.StackTrace, EnumMessageType.Warning)
                Return False
            End Try

            ' True is reached only when Open returned without throwing.
            Return True
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception during opening the port..." & System.DateTime.Now.ToString & System.Environment.NewLine & ex.StackTrace, EnumMessageType.Warning)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes only an open port but always disposes it. Exceptions are logged and swallowed, so a
    ''' caller cannot tell whether closing failed. OpenPort can reopen the same object afterwards
    ''' because it reconfigures it from scratch.
    ''' </summary>
    Public Sub ClosePort()
        Try

            If IsNothing(commPortObj) = False Then
                If commPortObj.IsOpen Then
                    commPortObj.Close()
                End If
                commPortObj.Dispose()
            End If
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while closing the port..." & System.DateTime.Now.ToString & "\n " & ex.StackTrace, EnumMessageType.Warning)
        End Try
    End Sub
    Private invalidvalueFlag As Boolean = False
    Private mfTempFlag As Boolean = False

    ''' <summary>
    ''' This is a Windows Forms timer, so its Tick runs on the thread that owns the message loop;
    ''' its handlers are attached through WithEvents.
    ''' </summary>
    Public WithEvents tmrData As New Timer
    Private mbAckData As Byte()
    Public Count As Integer = 0

    Public dTVI As Double

    Public dTVE As Double


    Public tempCounter As Integer = 0
    Private stackMinimum As Double
    Private prevcnt As Integer = 0
    Private VT305VersionNumber As Integer
    Public Shared bVT305 As Boolean
    Public Shared CorrectionModeForVT305 As Integer
    Public SignalCount As Integer = 0
    Private ComBuffer As Byte()
End Class

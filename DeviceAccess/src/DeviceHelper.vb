Imports AnsurTypeLib
Imports PlugInDTO


''' <summary>
''' Holds device settings values and references to the full breath, leak and continuous flow test
''' objects.
''' </summary>
Public Class DeviceHelper


    ''' <summary>
    ''' Variable to Store the Global error Message
    ''' </summary>
    ''' <remarks></remarks>
    Private strMessage As String

    ''' <summary>
    ''' Stores the byte value
    ''' </summary>
    ''' <remarks></remarks>
    Private byteVal As Byte

    ''' <summary>
    ''' Device helper object to holding DeviceCommunication instance
    ''' </summary>
    ''' <remarks></remarks>
    Private deviceCommunicationObj As DeviceCommunication

    ''' <summary>
    ''' DTO object used to read and set the target working object(TestGuide, Continuous Flow test, full breath test and Leak test)
    ''' </summary>
    ''' <remarks></remarks>
    Private testGuideResultsListObj As List(Of TestGuideResults)
    Private testGuideObj As TestGuideResults

    ''' <summary>
    ''' These public fields are the storage behind FullBreathObject, LeakTestObject and
    ''' ContinuousFlowTestObject, so setting the field or the property changes both.
    ''' </summary>
    Public IFullBreathDTOObject As PlugInDTO.IFullBreathParameterTest
    Public ILeakDTOObject As PlugInDTO.ILeakTest
    Public IContinuousFlowTestDTOObject As PlugInDTO.IContinuousFlowTest
    Private IBETestElement As ITestElement


    Private parameterCollectionObj As Collection
    Private graphValueCollection As Collection

    ''' <summary>
    ''' Object referencing the live graph parameters
    ''' </summary>
    ''' <remarks></remarks>
    Public graphParametersObj As GraphParameters

    ''' <summary>
    ''' Set of variables referencing the live data parameters
    ''' </summary>
    ''' <remarks></remarks>
    Private fullBreathParameterTestObj As FullBreathParameterDetails

    ''' <summary>
    ''' Leak test object
    ''' </summary>
    ''' <remarks></remarks>
    Private leakTestObj As LeakTest

    Private customValuesObj As Object


    'Variables

    Public iFlowPort As Integer
    ''' <summary>
    ''' Settings are stored as raw numbers, with no range check when they are assigned.
    ''' </summary>
    Public iZeroMode As Integer
    Public iCorrectionMode As Integer
    Public iBreathDetectMode As Integer
    Public iAmbientTemp As Integer
    Public iInspGasTemp As Integer
    Public iExpGasTemp As Integer
    Public iExpGasViscosity As Integer
    Public iGasType As Integer
    Public iFilteringMode As Integer
    Public dBreathDetectThreshold As Double
    Public dInspGasViscosity As Double
    Public dInspGasMolecularWgt As Double
    Public dInspRelHumidity As Double
    Public dExpGasMolecularWgt As Double
    Public dExpRelHumidity As Double

    ''' <summary>
    ''' Handlers receive the list of test guide results.
    ''' </summary>
    Public Event StartTest(ByVal TestGuideResultsListobj As List(Of TestGuideResults))

    ''' <summary>
    ''' Every collection and graph object is created here, so none is Nothing after construction.
    ''' The three test interfaces and IBETestElement stay Nothing until they are assigned.
    ''' </summary>
    Public Sub New()
        testGuideResultsListObj = New List(Of TestGuideResults)
        parameterCollectionObj = New Collection
        graphValueCollection = New Collection
        graphParametersObj = New GraphParameters
        fullBreathParameterTestObj = New FullBreathParameterDetails
        leakTestObj = New LeakTest
        customValuesObj = New Object
    End Sub

    ''' <summary>
    ''' gets or sets the error meesge
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Message() As String
        Get
            Return strMessage
        End Get
        Set(ByVal value As String)
            strMessage = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the full breath object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FullBreathObject() As IFullBreathParameterTest
        Get
            Return IFullBreathDTOObject
        End Get
        Set(ByVal value As IFullBreathParameterTest)
            IFullBreathDTOObject = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the leak test object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property LeakTestObject() As ILeakTest
        Get
            Return ILeakDTOObject
        End Get
        Set(ByVal value As ILeakTest)
            ILeakDTOObject = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Continuous Test 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ContinuousFlowTestObject() As IContinuousFlowTest
        Get
            Return IContinuousFlowTestDTOObject
        End Get
        Set(ByVal value As IContinuousFlowTest)
            IContinuousFlowTestDTOObject = value
        End Set
    End Property



    ''' <summary>
    ''' Build Error Message
    ''' </summary>
    ''' <param name="smessageId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function BuildMessage(ByVal smessageId As String) As String
        ' No lookup is done. The id itself becomes Message and is returned unchanged.
        Message = smessageId
        Return Message
    End Function


    ''' <summary>
    ''' check whether a given byte is equal to the given byte 
    ''' </summary>
    ''' <param name="byteVal"></param>
    ''' <returns>true for values</returns>
    ''' <remarks></remarks>
    Public Function FindByte(ByVal byteVal As Byte) As Boolean
        If byteVal = Me.byteVal Then
            Return True
        Else
            Return False
        End If
    End Function

End Class

Imports System.Collections.Generic
Imports DeviceAccess
Imports Common
Imports PlugInDTO

''' <summary>
''' View for the guided test. The presenter sets captions, pushes results, graph and trend data, and
''' calls Zeroing, SetToolBarStatus and GetDeviceData.
''' </summary>
Public Interface ITestGuideView

    ''' <summary>
    ''' Toolbar captions are write-only, so the view must track button state itself; the presenter
    ''' cannot read text back.
    ''' </summary>
    WriteOnly Property AbortLabel() As String

    WriteOnly Property PreviousLabel() As String

    WriteOnly Property NextLabel() As String
    WriteOnly Property StopLabel() As String
    WriteOnly Property StartLabel() As String

    ''' <summary>
    ''' NA and Skip have their own captions, distinct from Next and Previous.
    ''' </summary>
    WriteOnly Property NALabel() As String
    WriteOnly Property SkipLabel() As String
    WriteOnly Property ToolsLabel() As String
    WriteOnly Property PauseLabel() As String
    WriteOnly Property TestStatusLabel() As String
    WriteOnly Property TestguideTitle() As String

    ''' <summary>
    ''' Captions for the zeroing menu: all channels, or flow, high pressure and low pressure
    ''' separately.
    ''' </summary>
    WriteOnly Property ManualZeroLabel() As String
    WriteOnly Property ZeroAllLabel() As String
    WriteOnly Property ZeroFlowLabel() As String
    WriteOnly Property ZeroHighPressureLabel() As String
    WriteOnly Property ZeroLowPressureLabel() As String

    ''' <summary>
    ''' The O2 sensor calibration caption is set apart from the zeroing captions above.
    ''' </summary>
    WriteOnly Property ZeroCalibrationO2SensorLabel() As String

    ''' <summary>
    ''' Draw the test guide result
    ''' </summary>
    ''' <remarks></remarks>
    Sub LoadTestResult(ByVal list As List(Of TestGuideResults), ByVal list2 As List(Of TestGuideResults), ByVal startTest As Double, ByVal endTest As Double)

    ''' <summary>
    ''' Draw Graph
    ''' </summary>
    ''' <remarks></remarks>
    Sub LoadGraphData(ByVal _objGraphsValues As GraphParameters, ByVal brdetect As Boolean, ByVal fzero As Boolean, ByVal calibration As Boolean)

    ''' <summary>
    ''' Draw Trend
    ''' </summary>
    ''' <param name="TrendValues"></param>
    ''' <param name="IERatioValue"></param>
    ''' <remarks></remarks>
    Sub LoadTrendData(ByVal TrendValues As List(Of TestGuideResults), ByVal IERatioValue As Double, Optional ByVal stackedValueCalculated As Double = 0)

    ''' <summary>
    ''' In order to the execute the fucntions after the initialize function
    ''' </summary>
    ''' <remarks></remarks>
    Sub SetToolBarStatus()

    ''' <summary>
    ''' To get the zeroing mode
    ''' </summary>
    ''' <remarks></remarks>
    Sub Zeroing()

    ''' <summary>
    ''' Update the device configuration
    ''' </summary>
    ''' <param name="deviceConfig"></param>
    ''' <remarks></remarks>
    Sub GetDeviceData(ByVal deviceConfig As DeviceConfiguration)


    ''' <summary>
    ''' In orer to set title for attributes
    ''' </summary>
    ''' <remarks></remarks>
    WriteOnly Property FlowPortTitle() As String

    ''' <summary>
    ''' In orer to set title for attributes
    ''' </summary>
    ''' <remarks></remarks>
    WriteOnly Property CorrectionModeTitle() As String

    ''' <summary>
    ''' In orer to set title for attributes
    ''' </summary>
    ''' <remarks></remarks>
    WriteOnly Property AutoZeroTitle() As String


    ''' <summary>
    ''' In orer to set title for attributes
    ''' </summary>
    ''' <remarks></remarks>
    WriteOnly Property MinimumValueTitle() As String

    ''' <summary>
    ''' In orer to set title for attributes
    ''' </summary>
    ''' <remarks></remarks>
    WriteOnly Property MaximumValueTitle() As String


    ''' <summary>
    ''' In orer to set title for attributes
    ''' </summary>
    ''' <remarks></remarks>
    WriteOnly Property ElapsedTimeTitle() As String


    ''' <summary>
    ''' In orer to set title for attributes
    ''' </summary>
    ''' <remarks></remarks>
    WriteOnly Property RemainingTimeTitle() As String


End Interface

''' <summary>
''' Draws a loop graph that plots the stored value of one parameter against the stored value of
''' another. Each value is converted from internal units when its parameter has a converter.
''' Initialize picks the two parameter details and their converters, and StoreResult keeps the first
''' element of each input array. HookPipeline attaches a pipeline, passes it the settings, draws the
''' current pair and, for loop graphs, reports the second parameter's scale bounds. Display draws
''' only while a pipeline is attached, and ReleasePipeline can save the settings to the pipeline
''' before detaching it.
''' </summary>
Public Class BEGraphLoopData
    Implements IGraphData

#Region "Private declarations"
    Private WaveformData As Graph.BEWaveformData
    Private graphPipelineObj1 As IGraphPipeline
    Public graphPipelineObj As IGraphPipeline
    Public Shared IsLoopStarted As Boolean
    Public hasPipeline As Boolean

#End Region

#Region "Private Members"
    Private GraphsType As Graph.GraphType
    Private GraphSetting As IGraphSettings
    Private paramDetailsObj1 As BEParameterDetails
    Private paramDetailsObj2 As BEParameterDetails
    Private ConverterType1 As Common.IConverter
    Private ConverterType2 As Common.IConverter
    ''' <summary>
    ''' Set in Initialize from whether each parameter has a converter. When False, the value is
    ''' drawn in internal units unchanged.
    ''' </summary>
    Private hasConversion1 As Boolean
    Private hasConversion2 As Boolean
#End Region


    Public Property [GraphType]() As Graph.GraphType Implements IGraphData.GraphType
        Get
            Return GraphsType
        End Get
        Set(ByVal value As Graph.GraphType)
            GraphsType = value
        End Set
    End Property

    Public Shared Property Type() As String
        Get
            Return typeValue
        End Get
        Set(ByVal value As String)
            typeValue = value
        End Set
    End Property
    Private Shared typeValue As String

    Public Shared Property BrDetect() As Boolean
        Get
            Return brDetectValue
        End Get
        Set(ByVal value As Boolean)
            brDetectValue = value
        End Set
    End Property
    Private Shared brDetectValue As Boolean

    Public Property Parent As IGraphDataParent Implements IGraphData.Parent
        Get
            ' The value is held as a BEWaveformData, so the setter converts the given
            ' IGraphDataParent and throws InvalidCastException for any other implementation.
            Return WaveformData
        End Get
        Set(ByVal value As IGraphDataParent)
            WaveformData = value
        End Set
    End Property

    Public Property Settings As IGraphSettings Implements IGraphData.Settings
        Get
            Return GraphSetting
        End Get
        Set(ByVal value As IGraphSettings)
            GraphSetting = value
        End Set
    End Property

    Public ReadOnly Property Title(Optional ByVal fTranslate As Boolean = True) As String Implements IGraphData.Title
        Get
            ' Requires Initialize to have run first, since both detail objects are Nothing until
            ' then.
            Return paramDetailsObj1.Title & " / " & paramDetailsObj2.Title
        End Get
    End Property

    Public ReadOnly Property Unit As String Implements IGraphData.Unit
        Get
            Return paramDetailsObj1.UnitString & " / " & paramDetailsObj2.UnitString
        End Get
    End Property

    Private Sub ReportScaleBoundaries()
        Try
            Dim tsbScaleBounds As TScaleBounds

            tsbScaleBounds = New TScaleBounds

            ' Only the second parameter's bounds are reported. Min and Span are both converted so
            ' that the axis uses the same units as the values Display draws.
            tsbScaleBounds = paramDetailsObj2.ScaleBounds
            If hasConversion2 Then
                tsbScaleBounds.Min = ConverterType2.ConvertFromInternalUnit(tsbScaleBounds.Min)
                tsbScaleBounds.Span = ConverterType2.ConvertFromInternalUnit(tsbScaleBounds.Span)
            End If
            graphPipelineObj.SetScaleBoundaries(tsbScaleBounds.Min, tsbScaleBounds.Span)

        Catch exGasFlowAnalyzer As Common.GasFlowAnalyzerException
            LogError("Exception while creating pipeline.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch oCOMException As System.Runtime.InteropServices.COMException
            LogError("Exception while creating pipeline.", oCOMException.StackTrace)
            Throw
        Catch exException As System.Exception
            LogError("Exception while creating pipeline.", exException.StackTrace)
            Throw
        End Try
    End Sub

    Public Function ReleasePipeline(Optional ByVal storeSettings As Boolean = True) As Object Implements IGraphData.ReleasePipeline

        Try
            ' Settings are saved only when a pipeline is attached and storeSettings is True. The
            ' pipeline is detached in either case.
            If (Not (graphPipelineObj Is Nothing)) And (storeSettings = True) Then
                graphPipelineObj.StoreSettings(GraphSetting)
            End If
            graphPipelineObj = Nothing
            hasPipeline = False
            ' The result is always False, boxed as Object.
            Return False
        Catch exGasFlowAnalyzer As Common.GasFlowAnalyzerException
            LogError("Exception while creating pipeline.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch oCOMException As System.Runtime.InteropServices.COMException
            LogError("Exception while creating pipeline.", oCOMException.StackTrace)
            Throw
        Catch exException As System.Exception
            LogError("Exception while creating pipeline.", exException.StackTrace)
            Throw
        End Try
    End Function

    Public Function SyncXScale(ByVal minimumX As Integer, ByVal maximumX As Integer, _
    ByVal autoScaleX As Boolean) As Object Implements IGraphData.SyncXScale
        ' X-axis synchronisation does nothing here and returns Nothing.
        Return Nothing
    End Function

    Public Function HookPipeline(ByVal graphPipeline As IGraphPipeline, Optional ByVal resultView As Boolean = False) As Object Implements IGraphData.HookPipeline
        Try
            graphPipelineObj = graphPipeline
            hasPipeline = True
            ' The middle argument is the first stored value plus one, rounded by CInt. For
            ' example, a stored 4.6 gives CInt(5.6) = 6.
            graphPipeline.SetGraphSettings(0, CInt(loopValue1 + 1), 0)
            ' The pipeline field must be set before this call, because Display draws nothing
            ' without it. It draws the stored pair using the shared Type and BrDetect values.
            Display(Type, BrDetect)
            If GraphsType = GraphType.LoopGraph Then
                ' Initialize sets GraphType to LoopGraph, so this runs unless a caller changes
                ' GraphType afterwards.
                ReportScaleBoundaries()
            End If
            Return graphPipeline
        Catch
            Throw
        End Try
    End Function

#Region "Initialize function"
    Public Sub Initialize(ByVal key1 As String, ByVal key2 As String, _
    ByRef parentWaveformData As BEWaveformData, ByVal cpdList As BEParameterList)
        Try
            ' The lookup goes through the list's default property, which resolves to the first
            ' stored key that contains key1 as a substring.
            paramDetailsObj1 = cpdList(key1)
            paramDetailsObj2 = cpdList(key2)
            ConverterType1 = paramDetailsObj1.Converter
            ConverterType2 = paramDetailsObj2.Converter
            Parent = parentWaveformData
            GraphsType = GraphType.LoopGraph
            hasConversion1 = Not (ConverterType1 Is Nothing)
            hasConversion2 = Not (ConverterType2 Is Nothing)
            ' A fresh settings object is created on every call, replacing any earlier one.
            GraphSetting = New GraphSettings
        Catch oException As System.Exception
            Throw
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Stored as Single, so StoreResult narrows the incoming Double values.
    ''' </summary>
    Private loopValue1 As Single

#Region "StoreResult function"
    Public Sub StoreResult(ByVal iValue1() As Double, ByVal iValue2() As Double)
        Try
            ' Only element 0 of each array is used. An empty or Nothing array throws, and the
            ' exception is rethrown.
            loopValue1 = iValue1(0)
            loopValue2 = iValue2(0)
        Catch oException As System.Exception
            Throw
        End Try
    End Sub
    Private loopValue2 As Single
#End Region

    Public Sub Display(ByVal type As String, Optional ByVal brDetect As Boolean = False)
        Try
            Dim rPhase1 As Single = loopValue1
            ' Conversion works on local copies, so the stored internal-unit values stay unchanged
            ' for later redraws.
            Dim rPhase2 As Single = loopValue2
            If hasConversion1 Then
                rPhase1 = ConverterType1.ConvertFromInternalUnit(rPhase1)
            End If
            If hasConversion2 Then
                rPhase2 = ConverterType2.ConvertFromInternalUnit(rPhase2)
            End If

            If graphPipelineObj IsNot Nothing Then
                ' Drawing is skipped while the shared snapshot flag of WaveformPipeline is set.
                ' The values remain stored.
                If WaveformPipeline.isSnaphotClicked = False Then
                    graphPipelineObj.DrawValue(rPhase1, rPhase2, False, False, False, 0, brDetect, type, 0, 0, 0)
                End If
            End If
        Catch oException As System.Exception
            Throw
        End Try
    End Sub
#Region "Constructor and LogError functions"
    Public Sub New()
    End Sub

    Public Sub LogError(ByVal text As String, ByVal exception As String)
        Try
            ' The text is followed directly by the current local time, then a literal backslash-n
            ' sequence (VB strings have no escapes), then the stack trace.
            Common.LogClass.LogMessages(Me, text + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) _
            + "\n " + exception, Common.EnumMessageType.Error)
        Catch exException As System.Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & exException.StackTrace)
            ' A failure while logging is traced and then rethrown to the caller.
            Throw
        End Try
    End Sub
#End Region
End Class

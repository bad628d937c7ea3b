' Holds the time series of one trend parameter and feeds it to a graph pipeline. Each sample (min,
' max, high/low limits, elapsed time and min/max/avg draw values) goes through AddValue into a
' growable array, updates the overall extremes, and is then pushed by DrawValues to whichever
' pipeline is attached. Initialize must run before HookPipeline, because hooking reads the
' parent's start time and interval; hooking then replays every stored sample through DumpWaveform.
' Save and SaveValues write the samples to XML as integer hundredths, and Load and LoadTrendValues
' read them back through the same AddValue path. SelectStandard picks the limit whose key matches
' this parameter.
Imports PlugInDTO
Imports Common
Imports AnsurTypeLib
Imports System.Text
Public Class BETrendParameter

    Implements IGraphData

    ''' <summary>
    ''' Starting capacity of mattvValues; AddValue doubles it whenever it fills up.
    ''' </summary>
    Private Const ARRAY_SIZE_INITIAL As Long = 2
    Private Const DELIMITER_TITLE As String = " - "
    ''' <summary>
    ''' Number of samples packed into each TrendSubString element by SaveValues.
    ''' </summary>
    Private Const SUBSTRING_VALUECOUNT_MAX As Long = 200
    ''' <summary>
    ''' Slot indexes into valueRecieved; AddValue fills slots 0 to 6, and the properties below read
    ''' slots 3 to 6 by position.
    ''' </summary>
    Private Const TMM_POS_MIN As Long = 0
    Private Const TMM_POS_MAX As Long = 1
    Private Const TMM_POS_HIGH As Long = 2
    Private Const TMM_POS_LOW As Long = 3
    Private Const TMM_POS_Elapsed As Long = 4
    Private Const TMM_POS_DrawMin As Long = 5
    Private Const TMM_POS_DrawMax As Long = 6
    Private Const TMM_POS_DrawAvg As Long = 7

    Private cpdDefinition As BEParameterDetails
    Private parentData As BETrendData
    ''' <summary>
    ''' Sample store; only the first countValue entries are valid, and the rest is spare capacity.
    ''' </summary>
    Private mattvValues() As TMinMax
    ''' <summary>
    ''' Snapshot of the most recent AddValue call, sent whole to the pipeline's ShowValue on every
    ''' draw.
    ''' </summary>
    Private valueRecieved(13) As Double
    Private countValue As Integer
    ''' <summary>
    ''' Overall extremes, kept in internal units; OverallMin and OverallMax convert them when read.
    ''' </summary>
    Private overallMaxValue As Single
    Private overallMinValue As Single
    Private parameterUnit As String
    Private minMaxChangeTrue As Boolean
    Private hasConversion As Boolean
    Private printReport As Boolean
    Private graphSetting As IGraphSettings
    Private graphPipeline As IGraphPipeline
    Private graphLimit As ILimit
    Public isMTRFileLoaded As Boolean
    Public Shared IsInvalidFixed As Boolean
    Private fixedCount As Integer
    Private paramUnitName As String
    Private strtIndex As Integer
    Private endIndex As Integer

    Public Property GraphType() As Graph.GraphType Implements IGraphData.GraphType
        Get
            ' The setter discards its value, so the type is always TrendGraph.
            Return Graph.GraphType.TrendGraph
        End Get
        Set(ByVal value As Graph.GraphType)
        End Set
    End Property

    Public Property Parent() As IGraphDataParent Implements IGraphData.Parent
        Get
            Return parentData
        End Get
        Set(ByVal value As IGraphDataParent)
            ' CType throws if the parent is not a BETrendData.
            parentData = CType(value, BETrendData)
        End Set
    End Property

    Public ReadOnly Property UnitName() As String
        Get
            Return paramUnitName
        End Get
    End Property

    Public ReadOnly Property OverallMin() As Single
        Get
            If hasConversion Then
                Return cpdDefinition.Converter.ConvertFromInternalUnit(overallMinValue)
            Else
                Return overallMinValue
            End If
        End Get
    End Property

    Public ReadOnly Property OverallMax() As Single
        Get
            If hasConversion Then
                Return cpdDefinition.Converter.ConvertFromInternalUnit(overallMaxValue)
            Else
                Return overallMaxValue
            End If
        End Get
    End Property

    Public ReadOnly Property OverallAverage() As Single
        Get
            ' Slot 3 holds the rAvgDraw of the last AddValue call, not an average over all
            ' samples.
            Return CSng(valueRecieved(3))
        End Get
    End Property

    Public Property LowValue() As Single
        Get
            ' Slot 6 is filled by AddValue with the low limit text converted to a number.
            Return CSng(valueRecieved(TMM_POS_DrawMax))
        End Get
        Set(ByVal value As Single)
            valueRecieved(TMM_POS_DrawMax) = value
        End Set
    End Property

    Public Property HighValue() As Single
        Get
            ' Slot 5 is filled by AddValue with the high limit text converted to a number.
            Return CSng(valueRecieved(TMM_POS_DrawMin))
        End Get
        Set(ByVal value As Single)
            valueRecieved(TMM_POS_DrawMin) = value
        End Set
    End Property

    Public ReadOnly Property OverallStackedValue() As Single
        Get
            ' Slot 4 holds the rStack argument of the last AddValue call.
            Return CSng(valueRecieved(TMM_POS_Elapsed))
        End Get
    End Property

    Public ReadOnly Property ValueFormat() As String
        Get
            Return cpdDefinition.ValueFormat
        End Get
    End Property

    Public ReadOnly Property MinMaxChange() As Boolean
        Get
            Return minMaxChangeTrue
        End Get
    End Property

    Friend ReadOnly Property Count() As Integer
        Get
            Return countValue
        End Get
    End Property
     Public Property LimitObject() As ILimit
        Get
            Return graphLimit
        End Get
        Set(ByVal value As ILimit)
            graphLimit = value
        End Set
    End Property

    Public ReadOnly Property Title(Optional ByVal fTranslate As Boolean = True) As String Implements IGraphData.Title
        Get
            Return cpdDefinition.Title(fTranslate)
        End Get
    End Property
    Public ReadOnly Property Key() As String
        Get
            Return cpdDefinition.Key
        End Get
    End Property
    ''' <summary>
    ''' Returns one field of every stored sample, chosen by MaxMinAvg, optionally converted to
    ''' display units; for example MinMax.Max with three samples gives their three Max values.
    ''' </summary>
    Public ReadOnly Property Values(ByVal MaxMinAvg As MinMax, ByVal hasConvert As Boolean) As Single()
        Get
            ' Sized to the count, so spare capacity in mattvValues is never returned.
            Dim arrValues(CountValue - 1) As Single
            Dim x As Integer
            Dim converter As Common.IConverter
            Dim tmm As TMinMax

            tmm = New TMinMax

            For i As Integer = strtIndex To CountValue - 1
                If arrValues.Length >= i Then
                    ' Each field is tested on its own; elapsedTime matches none of the later
                    ' branches, so its value stays.
                    If MaxMinAvg = MinMax.elapsedTime Then
                        arrValues(i) = CSng(mattvValues(i).elapsedTime)
                    End If
                    If MaxMinAvg = MinMax.Max Then
                        arrValues(i) = mattvValues(i).Max
                    Else
                        If MaxMinAvg = MinMax.Min Then
                            arrValues(i) = mattvValues(i).Min
                        Else
                            If MaxMinAvg = MinMax.high Then
                                arrValues(i) = mattvValues(i).high
                            Else
                                If MaxMinAvg = MinMax.low Then
                                    arrValues(i) = mattvValues(i).low
                                Else
                                    If MaxMinAvg = MinMax.sMaxDraw Then
                                        arrValues(i) = mattvValues(i).sMaxDraw
                                    Else
                                        If MaxMinAvg = MinMax.sMinDraw Then
                                            arrValues(i) = mattvValues(i).sMinDraw
                                        Else
                                            If MaxMinAvg = MinMax.sAvgDraw Then
                                                arrValues(i) = mattvValues(i).sAvgDraw
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            ' Conversion needs both the caller's request and a converter on the parameter
            ' definition.
            If hasConvert And hasConversion Then
                converter = cpdDefinition.Converter
                For x = 0 To CountValue - 1
                    arrValues(x) = converter.ConvertFromInternalUnit(arrValues(x))
                Next
                converter = Nothing
            End If


            Return arrValues
        End Get
    End Property

    Public Function GetAverageValue() As Single()
        ' Builds the stored avg draw value of every sample, in internal units.
        Dim arrValues(CountValue - 1) As Single
        Dim x As Integer

        For x = 0 To CountValue - 1
            arrValues(x) = mattvValues(x).sAvgDraw
        Next
        Return arrValues

    End Function

    Public Function GetHighValue() As Single()
        Dim arrValues(CountValue - 1) As Single
        Dim x As Integer

        ' Builds a flat line at the limit's maximum; entries stay 0 when no limit is attached or
        ' it has no maximum.
        For x = 0 To CountValue - 1
            If Not graphLimit Is Nothing Then
                If graphLimit.Defined(ELimitValueType.LVT_Max) Then
                    arrValues(x) = graphLimit.Argument(ELimitValueType.LVT_Max)
                Else
                    arrValues(x) = 0.0F
                End If
            End If
        Next
        Return arrValues

    End Function
    Public Function GetArrayValue(ByVal value As Single) As Single()
        ' Builds a constant series of the given value, as long as the sample count.
        Dim arrValues(CountValue - 1) As Single
        Dim x As Integer

        For x = 0 To CountValue - 1
            arrValues(x) = value
        Next
        Return arrValues

    End Function
    Public Function GetLowValue() As Single()
        Dim arrValues(CountValue - 1) As Single
        Dim x As Integer
        ' Same as GetHighValue, but it reads the limit's minimum.
        For x = 0 To CountValue - 1
            If Not graphLimit Is Nothing Then
                If graphLimit.Defined(ELimitValueType.LVT_Min) Then
                    arrValues(x) = graphLimit.Argument(ELimitValueType.LVT_Min)
                Else
                    arrValues(x) = 0.0F
                End If
            End If
        Next
        Return arrValues

    End Function
   ReadOnly Property Graph_Title() As String
        Get
            ' The translated title, then a space, then the parent's prefixed title.
            Return Title() & " " & parentData.Title_Prefixed
        End Get
    End Property

    Public ReadOnly Property Unit() As String Implements IGraphData.Unit
        Get
            Return cpdDefinition.UnitString
        End Get
    End Property

    Public Property Settings() As IGraphSettings Implements IGraphData.Settings
        Get
            Return graphSetting
        End Get
        Set(ByVal value As IGraphSettings)
            graphSetting = value
        End Set
    End Property

    Public Property PrintOnReport() As Boolean
        Get
            Return printReport
        End Get
        Set(ByVal value As Boolean)
            printReport = value
        End Set
    End Property

    Public Sub SelectStandard(ByVal istSelected As IStandard)

        Try
            ' Cleared first, so a null standard or one without a matching key leaves no limit.
            graphLimit = Nothing
            If Not istSelected Is Nothing Then
                For Each limit As ILimit In istSelected.Limits
                    ' The first limit whose key equals this parameter's key is used.
                    If limit.Key = cpdDefinition.Key Then
                        graphLimit = limit
                        Exit For
                    End If
                Next
            End If

            ' The limit only reaches an already attached pipeline; HookPipeline passes it on to
            ' later ones.
            If Not graphPipeline Is Nothing Then graphPipeline.SetLimit(graphLimit)
        Catch ex As Exception
            Throw
        End Try

    End Sub

    Public Function HookPipeline(ByVal objGraphPipeline As IGraphPipeline, Optional ByVal resultView As Boolean = False) As Object Implements IGraphData.HookPipeline

        Try
            ' The order matters: the limit and the time axis (start, sample count, interval) are
            ' set before DumpWaveform replays the stored samples.
            graphPipeline = objGraphPipeline
            graphPipeline.SetLimit(graphLimit)
            graphPipeline.SetGraphSettings(parentData.StartTime, CountValue, parentData.Interval)
            DumpWaveform()

          
            Return graphPipeline

        Catch ex As Exception
            Throw
        End Try

    End Function

    Public Function ReleasePipeline(Optional ByVal StoreSettings As Boolean = True) As Object Implements IGraphData.ReleasePipeline

        Try
            ' Settings are stored back only when a pipeline is attached and the caller asks for
            ' it; the return value is always Nothing.
            If (Not graphPipeline Is Nothing) And StoreSettings Then
                graphPipeline.StoreSettings(graphSetting)
            End If
            graphPipeline = Nothing
            Return graphPipeline
        Catch ex As Exception
            Throw
        End Try

    End Function

    Public Function SyncXScale(ByVal minimumX As Integer, ByVal maximumX As Integer, ByVal AutoScaleX As Boolean) As Object Implements IGraphData.SyncXScale

        ' X-scale syncing is a no-op for this data.
        Return Nothing

    End Function
    Public Sub Initialize(ByVal ctrParent As BETrendData, ByVal cpdDef As BEParameterDetails)

        Try
            parentData = ctrParent
            cpdDefinition = cpdDef
            ' The converter is checked once here; the properties and draw methods rely on this
            ' flag.
            hasConversion = Not (cpdDef.Converter Is Nothing)
        Catch ex As Exception
            Throw
        End Try

    End Sub

    Private Sub DumpWaveform()

        Dim currentValue As Long

        Try
            If Not graphPipeline Is Nothing Then
                Dim values As New TMinMax

                ' Replays each stored sample in order, so a newly hooked pipeline shows the full
                ' history.
                For currentValue = 0 To CountValue - 1
                    values = mattvValues(currentValue)
                    ' The ShowValue snapshot in valueRecieved still holds the last AddValue values
                    ' during this replay.
                    DrawValues(values.Min, values.Max, values.high, values.low, values.elapsedTime, values.sMinDraw, values.sMaxDraw, values.sAvgDraw)
                Next

                With graphSetting
                    ' The Y axis is set from the stored settings as a minimum and a span (MaxY
                    ' minus MinY).
                    graphPipeline.SetYScale(.MinY, .MaxY - .MinY, .AutoScaleY)
                End With

            End If
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Main entry for one sample: stores it, updates the overall extremes, records the ShowValue
    ''' snapshot, then draws it; rHigh and rLow arrive as text and are converted with CSng and CDbl.
    ''' </summary>
    Public Sub AddValue(ByVal rMin As Single, ByVal rMax As Single, ByVal rAvg As Single, _
    ByVal rStack As Single, ByVal rHigh As String, ByVal rLow As String, _
    Optional ByVal elapsedTime As Integer = 0, Optional ByVal keyname As String = "", _
    Optional ByVal rMinDraw As Double = 0, _
    Optional ByVal rMaxDraw As Double = 0, _
    Optional ByVal rAvgDraw As Double = 0, Optional ByVal unitName As String = "")
        Dim intTempUBound As Integer

        Try

            ' Reset on each call, so MinMaxChange reports only whether this sample moved an
            ' extreme.
            minMaxChangeTrue = False
            intTempUBound = UBound(mattvValues) + 1
            ' Grows the array when it is full: with 2 slots and countValue 2, UBound is 1, so it
            ' is redimmed to index 3, giving 4 slots.
            If countValue = intTempUBound Then
                ReDim Preserve mattvValues(intTempUBound * 2 - 1)
            End If

            mattvValues(countValue).Min = rMin
            mattvValues(countValue).Max = rMax

            mattvValues(countValue).high = CSng(rHigh)
            mattvValues(countValue).low = CSng(rLow)


            ' When a plain value equals 10000000, the stored draw value is taken from the matching
            ' draw argument; otherwise the plain value is used.
            If rMin = 10000000 Then
                mattvValues(countValue).sMinDraw = CSng(rMinDraw)
            Else
                mattvValues(countValue).sMinDraw = rMin
            End If
            If rMax = 10000000 Then
                mattvValues(countValue).sMaxDraw = CSng(rMaxDraw)
            Else
                mattvValues(countValue).sMaxDraw = rMax
            End If
            If rAvg = 10000000 Then
                mattvValues(countValue).sAvgDraw = CSng(rAvgDraw)
            Else
                mattvValues(countValue).sAvgDraw = rAvg
            End If

            If rHigh = "" Then
            Else
                mattvValues(countValue).high = CSng(rHigh)
            End If

            If rLow = "" Then
            Else
                mattvValues(countValue).low = CSng(rLow)
            End If

            ' In VB a string compared with Nothing equals Nothing when it is empty, so this fires
            ' when either limit text is non-empty.
            If rHigh <> Nothing Or rLow <> Nothing Then
                graphSetting.ShowLimits = True
            End If
            mattvValues(countValue).elapsedTime = elapsedTime

            ' For keys other than SV (ignoring case), rMin replaces the overall minimum on the
            ' first sample, when the minimum is 0, or when rMin is lower; a stored 0 is treated as
            ' unset, so the next sample always replaces it.
            If (countValue = 0 Or overallMinValue = 0 Or rMin < overallMinValue) AndAlso Not (UCase(keyname).Equals("SV")) Then
                overallMinValue = rMin
                minMaxChangeTrue = True
            ElseIf (countValue = 0 Or overallMinValue = 0 Or rMinDraw < overallMinValue) AndAlso (UCase(keyname).Equals("SV")) Then
                overallMinValue = CSng(rMinDraw)
                minMaxChangeTrue = True
            End If

            ' An overall maximum equal to 10000000 is replaced by the first sample whose rMax
            ' differs from it.
            If (rMax <> 10000000) AndAlso overallMaxValue = 10000000 Then
                overallMaxValue = rMax
                minMaxChangeTrue = True
            End If

            ' Mirrors the minimum rule, using rMax for other keys and rMaxDraw for SV.
            If (countValue = 0 Or overallMaxValue = 0 Or rMax > overallMaxValue) AndAlso Not (UCase(keyname).Equals("SV")) Then
                overallMaxValue = rMax
                minMaxChangeTrue = True
            ElseIf (countValue = 0 Or overallMaxValue = 0 Or rMaxDraw > overallMaxValue) AndAlso (UCase(keyname).Equals("SV")) Then
                overallMaxValue = CSng(rMaxDraw)
                minMaxChangeTrue = True
            End If

            ' Snapshot for the pipeline's ShowValue: slots 1 to 3 are the max, min and avg draw
            ' values, 4 is the stack value, and 5 and 6 are the high and low limits.
            valueRecieved(0) = 0
            valueRecieved(1) = rMaxDraw
            valueRecieved(2) = rMinDraw
            valueRecieved(3) = rAvgDraw
            valueRecieved(4) = rStack
            valueRecieved(5) = CDbl(rHigh)
            valueRecieved(6) = CDbl(rLow)
            paramUnitName = unitName
            ' Incremented before drawing, so the sample is already counted when DrawValues runs.
            countValue += 1

            ' For drawing, each draw argument is replaced by the plain value when that value is
            ' 10000000.
            If rMin = 10000000 Then
                rMinDraw = rMin
            End If
            If rMax = 10000000 Then
                rMaxDraw = rMax
            End If
            If rAvg = 10000000 Then
                rAvgDraw = rAvg
            End If

            DrawValues(rMin, rMax, CSng(rHigh), CSng(rLow), elapsedTime, rMinDraw, rMaxDraw, rAvgDraw)
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Pushes one sample to the attached pipeline after converting it from internal units; it does
    ''' nothing when no pipeline is hooked.
    ''' </summary>
    Private Sub DrawValues(ByVal rMin As Single, ByVal rMax As Single, Optional ByVal rHigh As Single = 0, _
    Optional ByVal rLow As Single = 0, Optional ByVal elapsedTime As Integer = 0, _
    Optional ByVal rMinDraw As Double = 0, _
    Optional ByVal rMaxDraw As Double = 0, _
    Optional ByVal rAvgDraw As Double = 0)

        Dim conv As Common.IConverter

        Try

            If Not graphPipeline Is Nothing Then
                If hasConversion Then
                    conv = cpdDefinition.Converter
                    rMin = conv.ConvertFromInternalUnit(rMin)
                    rMax = conv.ConvertFromInternalUnit(rMax)
                    rHigh = conv.ConvertFromInternalUnit(rHigh)
                    rLow = conv.ConvertFromInternalUnit(rLow)
                    rMinDraw = conv.ConvertFromInternalUnit(rMinDraw)
                    rMaxDraw = conv.ConvertFromInternalUnit(rMaxDraw)
                    rAvgDraw = conv.ConvertFromInternalUnit(rAvgDraw)
                    conv = Nothing
                End If

                ' Any non-zero limit switches the limit display on; nothing here switches it off.
                If rHigh <> 0 Or rLow <> 0 Then
                    graphSetting.ShowLimits = True
                End If
                ' Shared across instances: the last drawn elapsed time becomes the current X
                ' maximum.
                TrendPipeline.CurrentXMaxValue = elapsedTime
                graphPipeline.DrawValue(rMin, rMax, False, False, False, elapsedTime, False, "", rMinDraw, rMaxDraw, rAvgDraw)
                graphPipeline.ShowValue(valueRecieved)


                ' The unit label is shown only for key IE with unit name 1:N (ignoring case); in
                ' every other case an empty label is sent.
                If (String.Equals(UCase(cpdDefinition.Key), "IE")) And (String.Equals(UCase(UnitName), "1:N")) Then
                    graphPipeline.ShowParamUnit(UnitName)
                Else
                    graphPipeline.ShowParamUnit("")
                End If

            End If

        Catch ex As Exception
            Throw
        End Try

    End Sub

    Public Sub New()

        MyBase.New()
        Try
            ' Settings must exist before the first AddValue, which may write ShowLimits on them.
            Settings = New GraphSettings
            ReDim mattvValues(ARRAY_SIZE_INITIAL - 1)

        Catch ex As Exception
            Throw
        End Try

    End Sub

    Friend Function Save(ByVal ixdOwner As IXmlDocument) As IXmlElement

        Dim ixeSettings As IXmlElement
        Dim ixeSave As IXmlElement
        Dim ixeValues As IXmlElement

        Try

            ' Writes a TrendParameter element holding a Key attribute, the graph settings, a
            ' PrintOnReportTable flag and the encoded samples; Load reads the same layout.
            Save = ixdOwner.createElement("TrendParameter")

            If Not Save Is Nothing Then
                With Save
                    .setAttribute("Key", cpdDefinition.Key)
                    ixeSettings = graphSetting.Save(ixdOwner)
                    If Not ixeSettings Is Nothing Then
                        .appendChild(ixeSettings)
                    End If
                    If Me.PrintOnReport Then
                        .AppendTextElement("PrintOnReportTable", "True")
                    Else
                        .AppendTextElement("PrintOnReportTable", "False")
                    End If

                    ixeValues = SaveValues(ixdOwner)
                    If Not ixeValues Is Nothing Then
                        .appendChild(ixeValues)
                    End If
                End With
            End If
        Catch ex As Runtime.InteropServices.COMException
            ' COM and other exceptions are logged the same way, then rethrown.
            LogError("Exception when saving the values.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when saving the values.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Function

    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messagetype As EnumMessageType = EnumMessageType.Error)
        Try

            Dim stbTemp As New System.Text.StringBuilder
            stbTemp.Append(text)
            ' The stack trace is appended straight after the text, with no separator.
            stbTemp.Append(exception)
            LogClass.LogMessages(Me, stbTemp.ToString, messagetype)

        Catch ex As Exception
            ' If logging itself fails, the failure goes to the trace listeners and is rethrown.
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

    Friend Sub Load(ByRef ixeIn As IXmlElement)

        Dim ixeSettings As IXmlElement
        Dim ixeTrendValues As IXmlElement

        Try
            ' Elements with any other tag are ignored; any exception inside is swallowed, so a bad
            ' document can leave the parameter partly loaded.
            If ixeIn.tagName = "TrendParameter" Then
                ixeSettings = ixeIn.FindFirst("GraphSettings")
                If Not ixeSettings Is Nothing Then
                    graphSetting.Load(ixeSettings)
                End If

                ixeSettings = ixeIn.FindFirst("PrintOnReportTable")
                If Not ixeSettings Is Nothing Then
                    ' Only the exact text True enables printing; a missing element means False.
                    PrintOnReport = ixeSettings.Text = "True"
                Else
                    PrintOnReport = False
                End If
                ixeTrendValues = ixeIn.FindFirst("TrendValues")
                If Not ixeTrendValues Is Nothing Then
                    LoadTrendValues(ixeTrendValues)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LoadTrendValues(ByRef ixeValues As IXmlElement)

        Dim strComplete As String
        Dim strParts() As String
        Dim strValues() As String
        Dim lngList As Long
        Dim ixelcontentList As IXmlNodeList
        Dim ixelcontent As IXmlElement
        Dim lngCount As Long

        ' All TrendSubString chunks are joined with ';' into one string, in document order, before
        ' parsing.
        strComplete = ""

        If ixeValues.tagName = "TrendValues" Then
            ixelcontentList = ixeValues.childNodes
            For serialNumber As Integer = 0 To ixelcontentList.length - 1
                ixelcontent = CType(ixelcontentList.item(serialNumber), IXmlElement)
                strComplete = strComplete & ixelcontent.Text & ";"
            Next
        End If

        strParts = Split(strComplete, ";")
        lngCount = UBound(strParts)

        For lngList = 0 To lngCount
            ' The empty parts produced by the trailing ';' are skipped.
            If Len(strParts(lngList)) > 0 Then
                strValues = Split(strParts(lngList), ":")

                ' Each entry has eight colon-separated hundredths: min, max, high, low, elapsed,
                ' min draw, max draw, avg draw; the average is the mean of the min and max draw
                ' values, so 200 and 600 give (2+6)/2 = 4.
                AddValue(CSng(CDbl(strValues(0)) / 100), CSng(CDbl(strValues(1)) / 100), _
                CSng((CDbl(strValues(5)) / 100 + CDbl(strValues(6)) / 100) / 2), 0.0F, _
                 CStr(CDbl(strValues(2)) / 100), CStr(CDbl(strValues(3)) / 100), CInt(CDbl(strValues(4)) / 100), "", _
                 CDbl(strValues(5)) / 100, CDbl(strValues(6)) / 100, CDbl(strValues(7)) / 100, "")
            End If

        Next

    End Sub

    ''' <summary>
    ''' Lighter overload with no limits, time or key; extremes follow a plain first, lower or higher
    ''' rule, and the sample is drawn with zero limits, time and draw values.
    ''' </summary>
    Friend Sub AddValue(ByVal rMin As Single, ByVal rMax As Single, _
    Optional ByVal rMinDraw As Double = 0, _
    Optional ByVal rMaxDraw As Double = 0, _
    Optional ByVal rAvgDraw As Double = 0)

        ' Growth rule matches the main AddValue: capacity doubles when full.
        Dim intTempUBound As Integer
        minMaxChangeTrue = False
        intTempUBound = UBound(mattvValues) + 1
        If countValue = intTempUBound Then
            ReDim Preserve mattvValues(intTempUBound * 2 - 1)
        End If

        mattvValues(countValue).Min = rMin
        mattvValues(countValue).Max = rMax


        mattvValues(countValue).sAvgDraw = CSng(rAvgDraw)
        mattvValues(countValue).sMaxDraw = CSng(rMaxDraw)
        mattvValues(countValue).sMinDraw = CSng(rMinDraw)

        If countValue = 0 Or rMin < overallMinValue Then
            overallMinValue = rMin
            minMaxChangeTrue = True
        End If
        If countValue = 0 Or rMax > overallMaxValue Then
            overallMaxValue = rMax
            minMaxChangeTrue = True

        End If
        countValue += 1

        DrawValues(rMin, rMax, 0, 0, 0, 0, 0, 0)

    End Sub

    Friend Sub PrintParameter(ByRef trendPrinterObject As TrendPrinter, ByVal trendTitle As String, ByVal startTime As Integer, ByVal endTime As Integer, ByVal interval As Integer, ByRef ansurReport As IAnsurReport)

        ' Printing is delegated whole to the trend printer, which reads this parameter back
        ' through its public members.
        trendPrinterObject.PrintParameter(Me, trendTitle, startTime, endTime, interval, ansurReport)

    End Sub

    ''' <summary>
    ''' Encodes each sample as eight integers (each field rounded to 2 decimals, times 100) joined
    ''' by ':', with samples joined by ';'; for example a min of 3.5 is written as 350.
    ''' </summary>
    Friend Function SaveValues(ByVal ixdOwner As IXmlDocument) As IXmlElement

        Dim ixeTrendValues As IXmlElement
        Dim strValues As String
        Dim intLoop As Integer
        Dim intIDRunningNumber As Integer
        Dim sngMin As Single
        Dim sngMax As Single
        Dim sngHigh As Single
        Dim sngLow As Single
        Dim sngElapsedTime As Single
        Dim sngSMinDraw As Double
        Dim sngSMaxDraw As Double
        Dim sngSAvgDraw As Double

        strValues = ""

        ixeTrendValues = ixdOwner.createElement("TrendValues")

        For intLoop = 0 To CountValue - 1
            sngMin = Round(mattvValues(intLoop).Min, 2)
            sngMax = Round(mattvValues(intLoop).Max, 2)
            sngHigh = Round(mattvValues(intLoop).high, 2)
            sngLow = Round(mattvValues(intLoop).low, 2)
            sngElapsedTime = Round(mattvValues(intLoop).elapsedTime, 2)
            sngSMinDraw = Round(mattvValues(intLoop).sMinDraw, 2)
            sngSMaxDraw = Round(mattvValues(intLoop).sMaxDraw, 2)
            sngSAvgDraw = Round(mattvValues(intLoop).sAvgDraw, 2)

            strValues = strValues & CInt(sngMin * 100) & ":" & CInt(sngMax * 100) & ":" & CInt(sngHigh * 100) & _
                ":" & CInt(sngLow * 100) & ":" & CInt(sngElapsedTime * 100) & ":" & CInt(sngSMinDraw * 100) & _
                ":" & CInt(sngSMaxDraw * 100) & ":" & CInt(sngSAvgDraw * 100)

            ' After every 200th sample the chunk is flushed without a trailing ';' and the buffer
            ' is cleared.
            If (intLoop + 1) Mod SUBSTRING_VALUECOUNT_MAX = 0 Then
                If intLoop <> 0 Then
                    intIDRunningNumber += 1
                    AppendSubString(ixeTrendValues, strValues, intIDRunningNumber)
                    strValues = Nothing
                End If
            Else
                strValues = strValues & ";"
            End If


        Next

        ' The last partial chunk ends in ';', which Left trims; when the count is an exact
        ' multiple of 200 the buffer is empty and nothing more is added.
        If Len(strValues) > 0 Then
            intIDRunningNumber += 1
            AppendSubString(ixeTrendValues, Left(strValues, Len(strValues) - 1), intIDRunningNumber)
        End If

        Return ixeTrendValues

    End Function

    ''' <summary>
    ''' Scales by 10^iDecimals and uses CInt, which rounds halves to even; if anything throws, the
    ''' function returns its default 0.
    ''' </summary>
    Public Function Round(ByVal rVal As Single, ByVal iDecimals As Integer) As Single
        Try
            Dim iMultiplier As Integer = CInt(10 ^ iDecimals)
            Round = CInt(rVal * iMultiplier) / iMultiplier
        Catch ex As Exception

        End Try
    End Function

    Private Sub AppendSubString(ByRef ixeRoot As IXmlElement, ByVal sValues As String, ByRef iID As Integer)

        Dim ixeTrendSubString As IXmlElement

        Try
            ' Chunks are added only under a TrendValues root, each with its running ID starting at
            ' 1; failures are swallowed.
            If ixeRoot.tagName = "TrendValues" Then
                ixeTrendSubString = ixeRoot.AppendTextElement("TrendSubString", sValues)
                ixeTrendSubString.setAttribute("ID", iID.ToString())
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class

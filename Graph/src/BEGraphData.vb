Imports Common
Imports AnsurTypeLib

''' <summary>
''' The samples of one waveform channel (flow, a pressure, volume or oxygen) of a BEWaveformData:
''' each sample's value, its elapsed time and its x (device counter) time. A live table draws its
''' latest sample on Display; snapshot and record tables replay all their samples once a pipeline
''' is hooked, with the readouts of their own samples. Values stay in internal units and are
''' converted only for display and print.
''' dataValuesTemp and its siblings hold the samples of the table this one was initialized from.
''' </summary>
Public Class BEGraphData
    Implements IGraphData

    Private Const SUBSTRING_VALUECOUNT_MAX As Integer = 200
    Private Const ERROR_VALUE As Double = 10000000

    Private parentData As BEWaveformData
    Private cpdDefinition As BEParameterDetails
    Private keyValue As String
    Private graphSetting As IGraphSettings
    Private graphPipeline As IGraphPipeline
    Private hasConversion As Boolean
    Private printReport As Boolean
    Private valueRecieved(13) As Double
    Private yMinValue As Double
    Private yMaxValue As Double
    Private drawnCount As Integer
    Private WithEvents recordTimer As System.Windows.Forms.Timer

    Public dataValues As New List(Of Double)
    Public dataTimeValues As New List(Of Double)
    Public dataXValues As New List(Of Double)
    Public dataValuesTemp As New List(Of Double)
    Public dataTimeValuesTemp As New List(Of Double)
    Public dataXValuesTemp As New List(Of Double)
    Public SnapShotStartTime As Double
    Public SnapShotEndTime As Double

#Region "Properties"
    ''' <summary>
    ''' A table follows its parent: live, snapshot or record.
    ''' </summary>
    Public Property GraphType() As Graph.GraphType Implements IGraphData.GraphType
        Get
            Return parentData.ParentType
        End Get
        Set(ByVal value As Graph.GraphType)
        End Set
    End Property

    Public Property Parent() As IGraphDataParent Implements IGraphData.Parent
        Get
            Return parentData
        End Get
        Set(ByVal value As IGraphDataParent)
            parentData = CType(value, BEWaveformData)
        End Set
    End Property

    Public Property Settings() As IGraphSettings Implements IGraphData.Settings
        Get
            Return graphSetting
        End Get
        Set(ByVal value As IGraphSettings)
            graphSetting = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing until Initialize or Load gives the table its parameter key.
    ''' </summary>
    Public ReadOnly Property Key() As String
        Get
            Return keyValue
        End Get
    End Property

    Public ReadOnly Property Title(Optional ByVal fTranslate As Boolean = True) As String Implements IGraphData.Title
        Get
            Return cpdDefinition.Title(fTranslate)
        End Get
    End Property

    Public ReadOnly Property Unit() As String Implements IGraphData.Unit
        Get
            Return cpdDefinition.UnitString
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return dataValues.Count
        End Get
    End Property

    ''' <summary>
    ''' The stored sample at index, in internal units.
    ''' </summary>
    Public ReadOnly Property Values(ByVal index As Integer) As Single
        Get
            Return CSng(dataValues(index))
        End Get
    End Property

    ''' <summary>
    ''' The latest packet: 0 current, 1 max, 2 min, 3 average, 4 stacked, 7 leak rate, 8 volume lost.
    ''' A snapshot's or recording's 0 to 3 are those of its own samples (InitSnapshot,
    ''' InitRecordOption, Load): the last, the largest, the smallest and the mean.
    ''' </summary>
    Public ReadOnly Property ValueReceived(ByVal index As Integer) As Double
        Get
            Return valueRecieved(index)
        End Get
    End Property

    Public Property PrintOnReport() As Boolean
        Get
            Return printReport
        End Get
        Set(ByVal value As Boolean)
            printReport = value
        End Set
    End Property
#End Region

#Region "Initialize"
    ''' <summary>
    ''' Binds the table to its parameter in cpdList and to its parent. A previous table hands its
    ''' samples on into the Temp lists.
    ''' </summary>
    Public Sub Initialize(ByVal key As String, ByVal cpdList As BEParameterList, ByVal parentWaveformData As BEWaveformData, _
    ByVal testElement As Integer, ByVal stackedValue As Boolean, ByVal previousTable As BEGraphData)
        Try
            keyValue = key
            cpdDefinition = cpdList(key)
            hasConversion = Not (cpdDefinition.Converter Is Nothing)
            Parent = parentWaveformData
            graphSetting = New GraphSettings
            If Not previousTable Is Nothing Then
                dataValuesTemp = New List(Of Double)(previousTable.dataValues)
                dataTimeValuesTemp = New List(Of Double)(previousTable.dataTimeValues)
                dataXValuesTemp = New List(Of Double)(previousTable.dataXValues)
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Takes over the graph settings of the given table.
    ''' </summary>
    Public Sub CopyWaveformSettings(ByVal sourceTable As BEGraphData)
        If Not sourceTable Is Nothing AndAlso Not sourceTable.Settings Is Nothing Then
            graphSetting = sourceTable.Settings
        End If
    End Sub

    ''' <summary>
    ''' A snapshot covers startTime to its parent's EndTime.
    ''' </summary>
    Public Sub InitSnapshot(ByVal startTime As Long)
        SnapShotStartTime = startTime
        SnapShotEndTime = parentData.EndTime
        StoreOwnReadouts()
    End Sub

    Private Sub StoreOwnReadouts()
        Dim validValues As List(Of Double) = dataValues.FindAll(Function(value) value <> ERROR_VALUE)
        If validValues.Count = 0 Then Exit Sub
        valueRecieved(0) = dataValues(dataValues.Count - 1)
        valueRecieved(1) = validValues.Max()
        valueRecieved(2) = validValues.Min()
        valueRecieved(3) = validValues.Average()
    End Sub

    Public Sub InitRecordOption(ByVal startTime As Long)
        SnapShotStartTime = startTime
        SnapShotEndTime = parentData.EndTime
        StoreOwnReadouts()
    End Sub
#End Region

#Region "Store"
    ''' <summary>
    ''' Stores one packet: values(0) is the sample, the whole array (current, max, min, average,
    ''' stacked, ..., leak rate, volume lost) is what Display shows. counter is the device time in
    ''' seconds, elapsedTime the test's. The Y range is checked against every valid sample.
    ''' </summary>
    Public Sub StoreResult(ByVal values() As Double, ByVal counter As Double, ByVal elapsedTime As Integer, Optional ByVal isOxygen As Boolean = False)
        Array.Copy(values, valueRecieved, Math.Min(values.Length, valueRecieved.Length))
        StoreSnapshotResult(values(0), elapsedTime, counter)
    End Sub

    Public Sub StoreSnapshotResult(ByVal value As Double, ByVal timeValue As Double, ByVal xValue As Double)
        dataValues.Add(value)
        dataTimeValues.Add(timeValue)
        dataXValues.Add(xValue)
        If value <> ERROR_VALUE Then
            If dataValues.Count = 1 OrElse value < yMinValue Then yMinValue = value
            If dataValues.Count = 1 OrElse value > yMaxValue Then yMaxValue = value
        End If
    End Sub

    ''' <summary>
    ''' A recording stores the first sample of each packet at the packet's place in the table.
    ''' </summary>
    Public Sub StoreRecordResult(ByVal values() As Double)
        StoreSnapshotResult(values(0), dataValues.Count, dataValues.Count)
    End Sub

    ''' <summary>
    ''' Keeps the samples from the parent's StartTime on, with times counted from it.
    ''' </summary>
    Public Sub Truncate()
        Dim startTime As Long = parentData.StartTime
        Dim dropCount As Integer = 0
        While dropCount < dataTimeValues.Count AndAlso dataTimeValues(dropCount) < startTime
            dropCount += 1
        End While
        dataValues.RemoveRange(0, dropCount)
        dataTimeValues.RemoveRange(0, dropCount)
        dataXValues.RemoveRange(0, dropCount)
        For i As Integer = 0 To dataValues.Count - 1
            dataTimeValues(i) -= startTime
            dataXValues(i) -= startTime
        Next
    End Sub
#End Region

#Region "Arrays"
    Public Function GetAsVariantArray(ByVal hasConvert As Boolean) As Single()
        Dim arrValues(dataValues.Count - 1) As Single
        For i As Integer = 0 To dataValues.Count - 1
            arrValues(i) = ConvertValue(dataValues(i), hasConvert)
        Next
        Return arrValues
    End Function

    ''' <summary>
    ''' A constant series with one entry per sample, for example a cursor line.
    ''' </summary>
    Public Function GetArrayValue(ByVal value As Single) As Single()
        Dim arrValues(dataValues.Count - 1) As Single
        For i As Integer = 0 To dataValues.Count - 1
            arrValues(i) = value
        Next
        Return arrValues
    End Function

    ''' <summary>
    ''' The error value 10000000 passes unconverted.
    ''' </summary>
    Private Function ConvertValue(ByVal value As Double, Optional ByVal hasConvert As Boolean = True) As Single
        If hasConvert And hasConversion And value <> ERROR_VALUE Then
            Return cpdDefinition.Converter.ConvertFromInternalUnit(CSng(value))
        End If
        Return CSng(value)
    End Function
#End Region

#Region "Pipeline"
    ''' <summary>
    ''' A live table gets its scale bounds and, for flow, the breath detect level. Snapshot and
    ''' record tables replay their samples; a record table then keeps drawing what is stored later
    ''' until CloseTimer.
    ''' </summary>
    Public Function HookPipeline(ByVal objGraphPipeline As IGraphPipeline, Optional ByVal resultView As Boolean = False) As Object Implements IGraphData.HookPipeline
        Try
            graphPipeline = objGraphPipeline
            drawnCount = 0
            Dim tsbScaleBounds As TScaleBounds = cpdDefinition.ScaleBounds
            graphPipeline.SetScaleBoundaries(ConvertValue(tsbScaleBounds.Min), ConvertValue(tsbScaleBounds.Span))
            Select Case GraphType
                Case Graph.GraphType.WaveformGraph
                    If keyValue = "FLOW" Then
                        graphPipeline.SetDetectLevel(parentData.ParamDefList.BreadthDetectThreshold)
                    End If
                Case Graph.GraphType.SnapshotGraph
                    graphPipeline.SetGraphSettings(CInt(SnapShotStartTime), CInt(SnapShotEndTime), 0)
                    SnapshotPipeline.isStarted = False
                    DrawStoredValues()
                    ShowReadouts()
                Case Graph.GraphType.RecordOption
                    RecordOptionPipeline.RecordStartTime = CInt(SnapShotStartTime)
                    RecordOptionPipeline.RecordEndTime = CInt(SnapShotEndTime)
                    RecordOptionPipeline.isStarted = False
                    ' Initialize chose the X axis before these were set: again, a finished recording on its own span.
                    RecordOptionPipeline.isRecordStartAfter = parentData.IsRecordStopped
                    graphPipeline.Initialize(Nothing, Me, 0)
                    DrawStoredValues()
                    ShowReadouts()
                    recordTimer = New System.Windows.Forms.Timer
                    recordTimer.Interval = 200
                    recordTimer.Start()
            End Select
            Return graphPipeline
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Function ReleasePipeline(Optional ByVal storeSettings As Boolean = True) As Object Implements IGraphData.ReleasePipeline
        Try
            If (Not graphPipeline Is Nothing) And storeSettings Then
                graphPipeline.StoreSettings(graphSetting)
            End If
            graphPipeline = Nothing
            Return graphPipeline
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Function SyncXScale(ByVal minimumX As Integer, ByVal maximumX As Integer, ByVal autoScaleX As Boolean) As Object Implements IGraphData.SyncXScale
        Return Nothing
    End Function

    Public Sub CloseTimer()
        If Not recordTimer Is Nothing Then
            recordTimer.Stop()
            recordTimer.Dispose()
            recordTimer = Nothing
        End If
    End Sub

    Private Sub recordTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles recordTimer.Tick
        If Not graphPipeline Is Nothing Then
            DrawStoredValues()
        End If
    End Sub

    ''' <summary>
    ''' Draws the latest sample at xAxisTime and shows the latest packet's readouts. The
    ''' pipeline's auto-scale reads this table's Y range.
    ''' </summary>
    Public Sub Display(Optional ByVal showpreviousData As Boolean = False, Optional ByVal flowZero As Boolean = False, _
    Optional ByVal o2Calibration As Boolean = False, Optional ByVal xAxisTime As Double = 0)
        Try
            If Not graphPipeline Is Nothing AndAlso dataValues.Count > 0 Then
                WaveformPipeline.CurrentYMinValue = ConvertValue(yMinValue)
                WaveformPipeline.CurrentYMaxValue = ConvertValue(yMaxValue)
                graphPipeline.DrawValue(ConvertValue(dataValues(dataValues.Count - 1)), 0, showpreviousData, flowZero, o2Calibration, xAxisTime)
                ShowReadouts()
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub ShowReadouts()
        Dim shownValues() As Double = CType(valueRecieved.Clone(), Double())
        For i As Integer = 0 To 3
            shownValues(i) = ConvertValue(shownValues(i))
        Next
        graphPipeline.ShowValue(shownValues)
    End Sub

    ''' <summary>
    ''' Draws the samples not yet drawn in this pipeline, then sets the Y scale from the settings. A
    ''' finished recording is replayed as a whole; one still recording sweeps like a live trace.
    ''' </summary>
    Private Sub DrawStoredValues()
        If drawnCount = dataValues.Count Then Exit Sub
        RecordOptionPipeline.CurrentYMinValue = ConvertValue(yMinValue)
        RecordOptionPipeline.CurrentYMaxValue = ConvertValue(yMaxValue)
        graphPipeline.BeginUpdate()
        For i As Integer = drawnCount To dataValues.Count - 1
            If TypeOf graphPipeline Is RecordOptionPipeline AndAlso parentData.IsRecordStopped Then
                CType(graphPipeline, RecordOptionPipeline).DrawValueAfter(ConvertValue(dataValues(i)), 0, False, False, False, dataXValues(i))
            Else
                graphPipeline.DrawValue(ConvertValue(dataValues(i)), 0, False, False, False, dataXValues(i))
            End If
        Next
        drawnCount = dataValues.Count
        graphPipeline.EndUpdate()
        With graphSetting
            If TypeOf graphPipeline Is RecordOptionPipeline AndAlso parentData.IsRecordStopped AndAlso .AutoScaleY Then
                ' DrawValueAfter does not auto scale: the replayed samples' range, with the live auto scale's margins.
                Dim span As Double = Math.Max(ConvertValue(yMaxValue) - ConvertValue(yMinValue), 1) * 1.2
                graphPipeline.SetYScale(ConvertValue(yMinValue) - span * 0.1, span, False)
            Else
                graphPipeline.SetYScale(.MinY, .MaxY - .MinY, .AutoScaleY)
            End If
        End With
    End Sub
#End Region

#Region "Print"
    ''' <summary>
    ''' csp is the BESnapshotPrinter that prints the page.
    ''' </summary>
    Public Sub PrintWaveform(ByRef csp As Object, ByVal sTitle As String, ByRef iarReport As IAnsurReport)
        CType(csp, BESnapshotPrinter).PrintWaveform(Me, sTitle, CInt(SnapShotStartTime), CLng(SnapShotEndTime - SnapShotStartTime), iarReport)
    End Sub
#End Region

#Region "Save and Load"
    ''' <summary>
    ''' The element layout is MeasurementTable with Key, StartTime and EndTime attributes,
    ''' GraphSettings, PrintOnReportTable and WaveformValues. Each sample is written as value, time
    ''' and x in hundredths joined by ":", samples by ";", 200 samples to a WaveformSubString.
    ''' </summary>
    Public Function Save(ByVal ixdOwner As IXmlDocument) As IXmlElement
        Dim ixeTable As IXmlElement
        Dim ixeValues As IXmlElement
        Dim ixeSubString As IXmlElement
        Dim strValues As New System.Text.StringBuilder
        Try
            ixeTable = ixdOwner.createElement("MeasurementTable")
            ixeTable.setAttribute("Key", keyValue)
            ixeTable.setAttribute("StartTime", CStr(SnapShotStartTime))
            ixeTable.setAttribute("EndTime", CStr(SnapShotEndTime))
            ixeTable.appendChild(graphSetting.Save(ixdOwner))
            If printReport Then
                ixeTable.AppendTextElement("PrintOnReportTable", "True")
            Else
                ixeTable.AppendTextElement("PrintOnReportTable", "False")
            End If
            ixeValues = ixdOwner.createElement("WaveformValues")
            For i As Integer = 0 To dataValues.Count - 1
                If strValues.Length > 0 Then strValues.Append(";")
                strValues.Append(CLng(dataValues(i) * 100) & ":" & CLng(dataTimeValues(i) * 100) & ":" & CLng(dataXValues(i) * 100))
                If (i + 1) Mod SUBSTRING_VALUECOUNT_MAX = 0 Or i = dataValues.Count - 1 Then
                    ixeSubString = ixeValues.AppendTextElement("WaveformSubString", strValues.ToString())
                    ixeSubString.setAttribute("ID", CStr(i \ SUBSTRING_VALUECOUNT_MAX + 1))
                    strValues.Length = 0
                End If
            Next
            ixeTable.appendChild(ixeValues)
            Return ixeTable
        Catch ex As Exception
            LogError("Exception when saving the values.", ex.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Reads what Save writes; tag ("Snapshots" or "Recordings") names the collection it came from.
    ''' </summary>
    Public Sub Load(ByVal ixeIn As IXmlElement, ByVal tag As String)
        Dim ixeChild As IXmlElement
        Dim strFields() As String
        Try
            If ixeIn.tagName = "MeasurementTable" Then
                keyValue = ixeIn.getAttribute("Key")
                SnapShotStartTime = Val(ixeIn.getAttribute("StartTime"))
                SnapShotEndTime = Val(ixeIn.getAttribute("EndTime"))
                ixeChild = ixeIn.FindFirst("GraphSettings")
                If Not ixeChild Is Nothing Then
                    graphSetting.Load(ixeChild)
                End If
                ixeChild = ixeIn.FindFirst("PrintOnReportTable")
                printReport = Not ixeChild Is Nothing AndAlso ixeChild.Text = "True"
                ixeChild = ixeIn.FindFirst("WaveformValues")
                If Not ixeChild Is Nothing Then
                    For n As Integer = 0 To ixeChild.childNodes.length - 1
                        For Each strSample As String In Split(CType(ixeChild.childNodes.item(n), IXmlElement).Text, ";")
                            If Len(strSample) > 0 Then
                                strFields = Split(strSample, ":")
                                StoreSnapshotResult(CDbl(strFields(0)) / 100, CDbl(strFields(1)) / 100, CDbl(strFields(2)) / 100)
                            End If
                        Next
                    Next
                End If
                StoreOwnReadouts()
            End If
        Catch ex As Exception
            LogError("Exception when loading XML file.", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

    Public Sub New()
        graphSetting = New GraphSettings
    End Sub

    Private Sub LogError(ByVal text As String, ByVal exception As String)
        Common.LogClass.LogMessages(Me, text & DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & exception, Common.EnumMessageType.Error)
    End Sub
End Class

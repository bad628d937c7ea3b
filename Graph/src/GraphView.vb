' Wraps an iPlot ActiveX chart in a Windows Forms user control and adds a title label, X and Y
' scale controls, five legend controls, statistics labels and a cursor button. CreatePipeLine
' picks a pipeline object from the graph data's GraphType, initializes it against this control and
' then hooks it to the graph data. DestroyPipeline releases that pipeline again, and
' CreatePipeLine calls it first. Chart axis events and scale-button actions pass new axis ranges
' to the pipeline. SynchronizeSlave passes the X range to the graph data and to a linked GraphView
' through SynchronizeX, and the onSync flag stops the change from bouncing back. The cursor
' getters read the chart's two data cursors as axis positions or as raw pointer values.
Imports iPlotLibrary
Imports AxiPlotLibrary
Imports AnsurCore
Imports AnsurTypeLibrary

''' <summary>
''' Graph View handles the graph during tests and settings.  Some Public attributes are available to set up and/or
''' make changes additionally to what is done in CreatePipeLine(), which creates and initializes the pipeline
''' matching the graph type.
''' </summary>
''' <remarks></remarks>
Public Class GraphView

''' <summary>
''' Is only assigned in CreatePipeLine, where it gets the designer chart AxiPlotX1. Because the
''' field is WithEvents, the axis handlers below run only after that assignment, and the cursor
''' methods also go through this field.
''' </summary>
Private WithEvents _iplGraph As AxiPlotX
''' <summary>
''' Set by CreatePipeLine and set back to Nothing by DestroyPipeline, but only when graph data is
''' present; most handlers check it for Nothing before they use it.
''' </summary>
Public gphPipeline As IGraphPipeline
''' <summary>
''' Current graph data, set by CreatePipeLine or the GraphData property. The X-min-change and
''' Y-label handlers read its GraphType without checking it, so it must be set before the chart
''' raises those events.
''' </summary>
Dim gphData As IGraphData
''' <summary>
''' Target of SynchronizeSlave: the other GraphView that receives this graph's X range. It is set by
''' SetSyncMaster.
''' </summary>
Dim ucSlaveGraph As GraphView
''' <summary>
''' True only between a successful CreatePipeLine and the next DestroyPipeline that runs while graph
''' data exists; the X-label handler checks it.
''' </summary>
Public hasPipeline As Boolean
''' <summary>
''' True only while SynchronizeX applies a range pushed from another graph, so SynchronizeSlave on
''' this graph exits instead of sending the change back.
''' </summary>
Dim onSync As Boolean
Dim synchronizing As Boolean
''' <summary>
''' Backs HandleEvents; while it is False, X-axis minimum-change events are ignored.
''' </summary>
Dim handleEvent As Boolean
Dim stackedVolumeDisplayed As Boolean
''' <summary>
''' Gives access to LanguageSet.Translate. The CursorVisible getter, LoadButtonText and
''' btnShowCursor_Click use it without creating it, so LoadUsercontrols, LoadNoItemText,
''' LoadLTGraphTitleText or CreatePipeLine must run first.
''' </summary>
Private commonClassObj As Common.PlugInConstants
''' <summary>
''' Shared backing field for both CTestID and TestIDExecuting. CreatePipeLine compares it with
''' LeakTestId.
''' </summary>
Private testID As Long
''' <summary>
''' Counter used by the Y-axis label handler: each label whose value is exactly 10000000 gets the
''' current count, which is then raised by one.
''' </summary>
Dim yAxisMin As Long = 1
'Declares the variable paramUnitName as string
Private paramUnitName As String

''' <summary>
''' Raised with coordinates translated into this control's client space, including right-clicks that
''' start on the chart, the shape label or the title.
''' </summary>
Public Event OnRightClicked(ByVal e As System.Windows.Forms.MouseEventArgs)
Public Event GraphAreaClicked()


''' <summary>
''' Reads and writes the same field as TestIDExecuting, so the two properties are interchangeable.
''' </summary>
Public Property CTestID() As Long
    Get
        Return testID
    End Get
    Set(ByVal Value As Long)
        testID = Value
    End Set
End Property
Public Property HandleEvents() As Boolean
    Get
        Return handleEvent
    End Get
    Set(ByVal value As Boolean)
        handleEvent = value
    End Set
End Property

''' <summary>
''' Both the getter and the setter work on the title label's visibility. On Error Resume Next means
''' a failing assignment is skipped without raising an error.
''' </summary>
Public Property Border() As Boolean
    Get
        Return lblGraphTitle.Visible
    End Get

    Set(ByVal value As Boolean)

        'Error Handler 
        On Error Resume Next
        lblGraphTitle.Visible = value
        
    End Set
End Property

''' <summary>
''' Uses the same title-label visibility as Border, so setting either property changes what the
''' other one returns.
''' </summary>
Public Property TitleDisable() As Boolean
    Get
        Return lblGraphTitle.Visible
    End Get
    Set(ByVal value As Boolean)
        lblGraphTitle.Visible = value

    End Set
End Property

Public Property CursorVisible() As Boolean
    Get
        ' The comparison ignores case and uses the translated Hide Cursor text, so the getter is
        ' True only when that text is showing and the button is visible; the setter changes
        ' visibility alone.
        If StrComp(btnShowCursor.Text, commonClassObj.LanguageSet.Translate("VTPlus", "20267::Hide Cursor"), CompareMethod.Text) = 0 Then
            Return btnShowCursor.Visible
        End If
        Return False
    End Get
    Set(ByVal value As Boolean)
        btnShowCursor.Visible = value
    End Set
End Property

Public Property GraphData() As IGraphData
    Get
        Return gphData
    End Get
    Set(ByVal Value As IGraphData)
        gphData = Value
    End Set
End Property

Public Property HighLight() As Boolean

    Get
        ' Compares the colors as OLE values, so only an exact ActiveCaption background counts as
        ' highlighted.
        Return ColorTranslator.ToOle(Me.BackColor) = ColorTranslator.ToOle(SystemColors.ActiveCaption)
    End Get

    Set(ByVal value As Boolean)

        ' Each branch sets matching back and title colors from the system caption palette; the
        ' Refresh call repaints at once.
        If value Then
            Me.BackColor = SystemColors.ActiveCaption
            Me.lblGraphTitle.ForeColor = SystemColors.ActiveCaptionText
        Else
            Me.BackColor = SystemColors.InactiveCaption
            Me.lblGraphTitle.ForeColor = SystemColors.InactiveCaptionText
        End If

        Me.Refresh()

    End Set

End Property


Public ReadOnly Property CurrentX() As Integer
    Get
        ' With no pipeline the getter ends without a Return, so it yields 0, the default value for
        ' Integer.
        If Not gphPipeline Is Nothing Then
            Return gphPipeline.CurrentX
        End If
    End Get      
End Property

'Handles the sync between Graphs.   
Public Property Synchronize() As Boolean
    Get
        Return synchronizing
    End Get

    Set(ByVal value As Boolean)
        synchronizing = value
    End Set
End Property

Public Property UpdateFrameRate() As Integer
    Get
        ' Delegates straight to the chart control, so the value is only as current as the
        ' control's own setting.
        Return AxiPlotX1.UpdateFrameRate
    End Get

    Set(ByVal value As Integer)
        AxiPlotX1.UpdateFrameRate = value
        ' For example, a value of 25 makes the label read 25 FPS; setting the rate always makes
        ' the label visible.
        Me.lblFrameRate.Text = value & " FPS"
        Me.lblFrameRate.Visible = True
    End Set
End Property

'Sets the property UnitName  
Public WriteOnly Property ShowUnit() As String
    Set(ByVal Value As String)
        paramUnitName = Value
    End Set
End Property

' property Value array{double}
Public WriteOnly Property ShowValueInGraph() As Double()

    Set(ByVal Value As Double())

        ' The array needs at least nine elements: 0 is current, 1 is max, 2 is min, 3 is average,
        ' 4 is stacked, 7 is leak rate and 8 is volume lost. An element equal to exactly 10000000
        ' shows as ----. With the unit empty a value is rounded to two places. With unit 1:n, a
        ' nonzero value at or below 1 shows as 1: followed by its rounded inverse. Any other unit
        ' name leaves the min, max, average and current labels unchanged.
        If (Value(2) <> 10000000) Then

            ' if unitName is nothing display min value in double and round to 2 digit
            If String.IsNullOrEmpty(paramUnitName) = True Then

                Me.lblMinValue.Text = Math.Round(Value(2), 2)

            Else
                ' if unitName is 1:n
                If String.Equals(UCase(paramUnitName), UCase("1:n")) Then

                    'If Min value not equal to zero & less than or equal to one then display 1:Value
                    If Value(2) <> 0 And Value(2) <= 1 Then

                        ' Example: a min of 0.3 gives 1/0.3 = 3.333…, which rounds to 3.33, so the
                        ' label reads 1:3.33; a min of 0.25 reads 1:4.
                        Me.lblMinValue.Text = "1:" & Math.Round(1 / Value(2), 2)

                    Else
                        'Else display min value in double and round to 2 digit
                        Me.lblMinValue.Text = Math.Round(Value(2), 2)

                    End If

                End If

            End If


        ElseIf (Value(2) = 10000000) Then

            Me.lblMinValue.Text = "----"

        End If


        If (Value(1) <> 10000000) Then

            ' if unitName is nothing display max value in double and round to 2 digit

            If String.IsNullOrEmpty(paramUnitName) = True Then

                Me.lblMaxValue.Text = Math.Round(Value(1), 2)

            Else

                ' if unitName is 1:n
                If String.Equals(UCase(paramUnitName), UCase("1:n")) Then

                    'If Max value not equal to zero & less than or equal to one then display 1:Value
                    If Value(1) <> 0 And Value(1) <= 1 Then

                        ' Same ratio rule as the min label, for example a max of 0.5 reads 1:2.
                        Me.lblMaxValue.Text = "1:" & Math.Round(1 / Value(1), 2)

                    Else
                        'Else Display max value in double and round to 2 digit
                        Me.lblMaxValue.Text = Math.Round(Value(1), 2)

                    End If

                End If

            End If


        ElseIf (Value(1) = 10000000) Then

            Me.lblMaxValue.Text = "----"


        End If

        If (Value(3) <> 10000000) Then

            ' if unitName is nothing display avg value in double and round to 2 digit

            If String.IsNullOrEmpty(paramUnitName) = True Then

                Me.lblAvgValue.Text = Math.Round(Value(3), 2)

            Else

                ' if unitName is 1:n
                If String.Equals(UCase(paramUnitName), UCase("1:n")) Then

                    'If Avg value not equal to zero & less than or equal to one then display 1:Value
                    If Value(3) <> 0 And Value(3) <= 1 Then

                        ' Same ratio rule applied to the average, for example 0.2 reads 1:5.
                        Me.lblAvgValue.Text = "1:" & Math.Round(1 / Value(3), 2)

                    Else

                        'Else Display avg value in double and round to 2 digit
                        Me.lblAvgValue.Text = Math.Round(Value(3), 2)

                    End If

                End If

            End If

        ElseIf (Value(3) = 10000000) Then

            Me.lblAvgValue.Text = "----"

        End If

        If (Value(0) <> 10000000) Then

            ' if unitName is nothing display current value in double and round to 2 digit

            If String.IsNullOrEmpty(paramUnitName) = True Then

                Me.lblCurrentValue.Text = Math.Round(Value(0), 2)

            Else

                If String.Equals(UCase(paramUnitName), UCase("1:n")) Then

                    'If current value not equal to zero & less than or equal to one then display its inverse
                    If Value(0) <> 0 And Value(0) <= 1 Then

                        Me.lblCurrentValue.Text = Math.Round(1 / Value(0), 2)

                    Else

                        'Else Display current value in double and round to 2 digit
                        Me.lblCurrentValue.Text = Math.Round(Value(0), 2)

                    End If
                End If

            End If

        ElseIf (Value(0) = 10000000) Then

            Me.lblCurrentValue.Text = "----"

        End If

        ' Stacked, leak-rate and volume-lost values ignore the unit and are only rounded to two
        ' places or replaced by ----; elements 5 and 6 are never read.
        If (Value(4) <> 10000000) Then

            Me.lblStackedValue.Text = Math.Round(Value(4), 2)

        ElseIf (Value(4) = 10000000) Then

            Me.lblStackedValue.Text = "----"

        End If

        If (Value(7) <> 10000000) Then

            Me.lblLeakRateValue.Text = Math.Round(Value(7), 2)

        ElseIf (Value(7) = 10000000) Then

            Me.lblLeakRateValue.Text = "----"

        End If

        If (Value(8) <> 10000000) Then

            Me.lblVolumeLostValue.Text = Math.Round(Value(8), 2)

        ElseIf (Value(8) = 10000000) Then

            Me.lblVolumeLostValue.Text = "----"

        End If

    End Set

End Property

Property TestIDExecuting() As Long
    Get

        Return testID
    End Get
    Set(ByVal value As Long)
        testID = value
    End Set
End Property

''' <summary>
''' Default indexed property: indexes 0 to 4 return the designer legends. Any other index returns a
''' new LegendView that is not placed on this control, so changes made to it show nowhere.
''' </summary>
Default Public ReadOnly Property Legend(ByVal index As Integer) As LegendView
    Get
        Select Case index
            Case 0
                Return xglLegend0
            Case 1
                Return xglLegend1
            Case 2
                Return xglLegend2
            Case 3
                Return xglLegend3
            Case 4
                Return xglLegend4

        End Select
        Return New LegendView()
    End Get
End Property
Public Property ScaleButtonX() As ScaleXView
    Get
        ' These scale controls raise ScaleAction, which the handlers near the end of the class
        ' turn into pipeline scale calls.
        Return xgsScaleX
    End Get
    Set(ByVal value As ScaleXView)
        xgsScaleX = value
    End Set
End Property


Public ReadOnly Property ScaleButtonY() As ScaleYView
    Get
        Return xgsScaleY
    End Get
End Property

Public ReadOnly Property PlotObject() As AxiPlotX
    Get
        Return AxiPlotX1
    End Get
End Property
Public Property StackedDisplay() As Boolean
    Get
        Return stackedVolumeDisplayed
    End Get
    Set(ByVal value As Boolean)
        stackedVolumeDisplayed = value
    End Set
End Property

#Region "Load Usercontrols"
''' <summary>
''' Creates a fresh PlugInConstants and translates every caption. Legends 1 and 2 pass their current
''' caption as the translation key, so those captions must hold a key in the form that Translate
''' expects. Any exception is rethrown unchanged.
''' </summary>
Public Sub LoadUsercontrols()
    Try

        commonClassObj = New Common.PlugInConstants()

        With commonClassObj.LanguageSet
            'Load Language Text For Labels and Legends in Graph
            Me.lblGraphTitle.Text = .Translate("VTPlus", "20260::Flow")
            Me.lblMinCaption.Text = .Translate("VTPlus", "20837::Min:")
            Me.lblMaxCaption.Text = .Translate("VTPlus", "20838::Max:")
            Me.lblAvgCaption.Text = .Translate("VTPlus", "20839::Avg:")
            Me.lblCurrentCaption.Text = .Translate("VTPlus", "20836::Current:")
            Me.lblStackedCaption.Text = .Translate("VTPlus", "20840::Stacked:")
            Me.lblLeakRate.Text = .Translate("VTPlus", "20889::Leak Rate:")
            Me.lblVolumeLost.Text = .Translate("VTPlus", "20890::Stacked:")


            Me.xglLegend0.Caption = .Translate("VTPlus", "20842::Detect level")
            ' The translation key comes from the legend's own caption, so calling this again after
            ' the caption has been translated passes translated text as the key.
            Me.xglLegend1.Caption = .Translate("VTPlus", xglLegend1.Caption)
            Me.xglLegend2.Caption = .Translate("VTPlus", xglLegend2.Caption)
            Me.xglLegend3.Caption = .Translate("VTPlus", "20841::Limits")
            Me.xglLegend4.Caption = .Translate("VTPlus", "20630::Average")


            'Load Language Text For Buttons in Graph
            If StrComp(btnShowCursor.Text, .Translate("VTPlus", "20266::Show Cursor"), CompareMethod.Text) = 0 Then
                ' Keeps Show Cursor only if the button already shows that translated text,
                ' ignoring case; any other text, including untranslated designer text, becomes the
                ' translated Hide Cursor.
                btnShowCursor.Text = .Translate("VTPlus", "20266::Show Cursor")
            Else
                btnShowCursor.Text = .Translate("VTPlus", "20267::Hide Cursor")
            End If

        End With

    Catch e As Exception
        Throw
    End Try
End Sub

'Load Language Text for Butttons
Public Sub LoadButtonText(ByVal cursorVisible As Boolean)

    ' Needs commonClassObj to have been created by one of the loaders or by CreatePipeLine.
    If cursorVisible Then
        Me.btnShowCursor.Text = commonClassObj.LanguageSet.Translate("VTPlus", "20267::Hide Cursor")
    Else
        Me.btnShowCursor.Text = commonClassObj.LanguageSet.Translate("VTPlus", "20266::Show Cursor")
    End If
End Sub

'Load Language Text for Label
Public Sub LoadNoItemText()
    ' Replaces commonClassObj and overwrites the title with the no-selection text; a later
    ' CreatePipeLine or RefreshTitle sets the title again.
    commonClassObj = New Common.PlugInConstants()
    Me.lblGraphTitle.Text = commonClassObj.LanguageSet.Translate("VTPlus", "20835::(No Items Selected)")
End Sub


'Load Language Text for the graph title
Public Sub LoadLTGraphTitleText(ByVal text As String)
    ' The text argument is used as a translation key, not as the displayed title.
    commonClassObj = New Common.PlugInConstants()
    Me.lblGraphTitle.Text = commonClassObj.LanguageSet.Translate("VTPlus", text)

End Sub

'to vary the title of graph depending on type of graph
Public Sub RefreshTitle()

    ' Does nothing without graph data. Record, snapshot and loop graphs get a fixed English suffix
    ' here, trend graphs show the bare title, and any other type gets an empty suffix.
    Dim title As String

    If Not gphData Is Nothing Then
        title = ""
        If gphData.GraphType = GraphType.RecordOption Then
            title = " [ Record ]"
        ElseIf gphData.GraphType = GraphType.SnapshotGraph Then
            title = " [ Snapshot ]"
        ElseIf gphData.GraphType = GraphType.LoopGraph Then
            title = " [ Loop ]"
        End If

        If gphData.GraphType = GraphType.TrendGraph Then
            lblGraphTitle.Text = gphData.Title
        Else
            lblGraphTitle.Text = gphData.Title & title
        End If
    End If


End Sub
#End Region


''' <summary>
''' Order matters: release the old pipeline while the old data is still held, then store the new
''' data, attach the chart events, set the title, create the pipeline for the graph type, initialize
''' it, lay out the control and finally hook it to the data. A GraphType that none of the five cases
''' covers leaves gphPipeline as Nothing, so the Initialize call throws.
''' </summary>
Public Sub CreatePipeLine(ByVal igdData As IGraphData, ByRef StartPositionX As Integer, _
                          Optional ByRef previousData As Boolean = False, Optional ByVal stackedVolumeDisplay As Boolean = False, _
                          Optional ByVal resultView As Boolean = False, Optional ByVal limitsApplied As String = "")

    Try

        commonClassObj = New Common.PlugInConstants()

        ' Runs before gphData is replaced, so ReleasePipeline is called on the previous data
        ' object with settings stored.
        Call DestroyPipeline(True)
        gphData = igdData
        ' Assigning the WithEvents field connects the axis label and min-change handlers to the
        ' chart.
        _iplGraph = AxiPlotX1
        StackedDisplay = stackedVolumeDisplay

        With igdData
            ' The suffix words are translated here, and trend graphs get none. For example, a
            ' snapshot graph titled Flow shows Flow followed by the translated Snapshot word in
            ' square brackets.
            Dim title As String = ""
            If .GraphType = GraphType.RecordOption Then ''if graphtype is record
                title = " [ " + commonClassObj.LanguageSet.Translate("VTPlus", "20701::Record") + " ]"

            ElseIf .GraphType = GraphType.SnapshotGraph Then ''if graphtype is snapshot
                title = " [ " + commonClassObj.LanguageSet.Translate("VTPlus", "20825::Snapshot") + " ]"

            ElseIf .GraphType = GraphType.LoopGraph Then ''if graphtype is loop
                title = " [ " + commonClassObj.LanguageSet.Translate("VTPlus", "20857::Loop") + " ]"

            End If

            If .GraphType = GraphType.TrendGraph Then
                lblGraphTitle.Text = .Title
            Else
                lblGraphTitle.Text = .Title + title
            End If

            'select different pipelines depeding on graphtype
            Select Case .GraphType


                ' Only waveform graphs show the frame-rate label; every other type hides it.
                Case GraphType.WaveformGraph
                    gphPipeline = New WaveformPipeline()
                    lblFrameRate.Visible = True

                Case GraphType.TrendGraph
                    gphPipeline = New TrendPipeline()
                    lblFrameRate.Visible = False

                Case GraphType.SnapshotGraph
                    gphPipeline = New SnapshotPipeline()
                    lblFrameRate.Visible = False

                Case GraphType.RecordOption
                    gphPipeline = New RecordOptionPipeline()
                    lblFrameRate.Visible = False

                Case GraphType.LoopGraph
                    gphPipeline = New LoopPipeline()
                    lblFrameRate.Visible = False

            End Select
        End With

        ' For the leak test, waveform, record and snapshot pipelines are told to display values;
        ' trend and loop pipelines are left as they are.
        If TestIDExecuting = Common.PlugInConstants.LeakTestId Then
            If TypeOf gphPipeline Is WaveformPipeline Then
                Dim iplWaveform As WaveformPipeline
                iplWaveform = CType(gphPipeline, WaveformPipeline)
                iplWaveform.DisplayValue = True
            End If
            If TypeOf gphPipeline Is RecordOptionPipeline Then
                Dim iplRecordOption As RecordOptionPipeline
                iplRecordOption = CType(gphPipeline, RecordOptionPipeline)
                iplRecordOption.DisplayValue = True
            End If
            If TypeOf gphPipeline Is SnapshotPipeline Then
                Dim iplSnapshot As SnapshotPipeline
                iplSnapshot = CType(gphPipeline, SnapshotPipeline)
                iplSnapshot.DisplayValue = True
            End If

        End If


        'calls the initialize method of different pipelines
        gphPipeline.Initialize(Me, igdData, StartPositionX, previousData, resultView, limitsApplied)
        ' The first layout pass runs after Initialize so that the legend visibility the pipeline
        ' has set is used when the legends are placed.
        Me.GraphView_Resize(Me, New EventArgs)
        ' Set before HookPipeline so that any X-label event raised while hooking already reaches
        ' GetXLabel.
        hasPipeline = True
        ' set data pipeline only after the new pipeline was created successfully
        gphData.HookPipeline(gphPipeline, resultView)
        ' Lays the control out again after hooking, in case HookPipeline changed legends or
        ' labels.
        Me.GraphView_Resize(Me, New EventArgs)
    Catch e As Exception
        Throw
    End Try
End Sub
''' <summary>
''' Resets the five statistic labels to 0 but leaves the leak-rate and volume-lost labels as they
''' are. The pipeline is only released and cleared when graph data exists; otherwise gphPipeline and
''' hasPipeline keep their values.
''' </summary>
Public Sub DestroyPipeline(Optional ByVal fStoreSettings As Boolean = True)

    Try

        ''set all the values to ZERO
        lblCurrentValue.Text = "0"
        lblMaxValue.Text = "0"
        lblMinValue.Text = "0"
        lblAvgValue.Text = "0"
        lblStackedValue.Text = "0"


        If Not gphData Is Nothing Then

            gphData.ReleasePipeline(fStoreSettings)

            gphPipeline = Nothing
            hasPipeline = False
        End If

    Catch e As Exception
        Throw
    End Try
End Sub


''' <summary>
''' Stores the given graph as the one SynchronizeSlave pushes this graph's X range to.
''' </summary>
Public Sub SetSyncMaster(ByVal ObjMasterGraph As GraphView)
    Try

        ucSlaveGraph = ObjMasterGraph

    Catch e As Exception
        Throw
    End Try
End Sub

''' <summary>
''' Applies an X range coming from another graph. It returns without change if there is no data, if
''' the graph types differ, or if there is no pipeline. onSync brackets the SetXScale call so that
''' this graph does not push the change back.
''' </summary>
Public Sub SynchronizeX(ByVal egtType As GraphType, ByVal minimum As Integer, ByVal span As Integer, ByRef auto As Boolean)
    Try
        'error check
        If gphData Is Nothing Then Exit Sub

        ' only sync if graph is same type
        If egtType <> gphData.GraphType Then Exit Sub

        'error check
        If gphPipeline Is Nothing Then Exit Sub

        onSync = True
        gphPipeline.SetXScale(minimum, span, auto)
        ' Shows the auto flag as it stands after SetXScale, since the flag is passed by reference.
        Me.xgsScaleX.AutoScale = auto
        onSync = False
    Catch e As Exception
        Throw
    End Try
End Sub

''' <summary>
''' On Error Resume Next means any failing step is skipped and the setup goes on. The method clears
''' all channels, then configures the average, max, min and previous channels, the axis tracking,
''' three annotations, two limits and the legend colors.
''' </summary>
Public Sub InitGraph()

    'error check
    On Error Resume Next

    With AxiPlotX1

        'first make trend XAxis start at 0 before we leave!
        clearTrend()
        'setup channel 4(3), the average. (colors set in pipelines)
        With .Channel(Common.PlugInConstants.ChannelAvgIndex)
            .Name = "Average"
            .Color = Convert.ToUInt32(&HFFFFFF)
            .TraceLineStyle = TxiPlotLineStyle.pldsSingle
            .Enabled = False
            .PopupEnabled = False
            .VisibleInLegend = False
            .Visible = True
        End With

        'setup channel 2(1), the max
        With .Channel(Common.PlugInConstants.ChannelMaximumIndex)
            .Name = "max"
            .Color = Convert.ToUInt32(Common.PlugInConstants.TrendMaximumColor)
            .TraceLineStyle = TxiPlotLineStyle.pldsDashed
            .Enabled = False
            .PopupEnabled = False
            .VisibleInLegend = False
            .Visible = False
        End With
        'set up channel 3(1), the min
        With .Channel(Common.PlugInConstants.ChannelMinimumIndex)
            .Name = "min"
            .Color = Convert.ToUInt32(Common.PlugInConstants.TrendMinimumColor)
            .TraceLineStyle = TxiPlotLineStyle.pldsDashedDotted
            .Enabled = False
            .PopupEnabled = False
            .VisibleInLegend = False
            .Visible = False

        End With

        'set up channel 1 for previou data
        With .Channel(Common.PlugInConstants.ChannelPreviousIndex)
            .Name = "Previous Data"
            .Color = Convert.ToUInt32(Common.PlugInConstants.PreviousColor)
            .TraceLineStyle = TxiPlotLineStyle.pldsSingle
            .Enabled = False
            .PopupEnabled = False
            .VisibleInLegend = False
            .Visible = False
        End With

        'X axis tracking
        .XAxis(0).TrackingStyle = TxiPlotTrackingStyle.cTrackMaxMin

        'y axis tracking
        .YAxis(0).TrackingStyle = TxiPlotTrackingStyle.cTrackNone

        'setup avg annoyation
        .AddAnnotation()
        ' Annotation 0 finds its channel by the name Average set above, so renaming that channel
        ' cuts the link.
        With .Annotation(0)
            .Reference = TxiPlotReferenceType.cPointToChannel
            .ChannelName = "Average"
            .Style = TxiPlotAnnotationStyle.cLineHorizontal
            .PenColor = Convert.ToUInt32(&HFFFF00)
            .PenStyle = TxPenStyle.cPenSolid
            .PenWidth = 2
            .Visible = False
        End With

        'add the limts
        .AddLimit()
        ' Both limits start disabled and hidden; nothing in this class turns them on.
        With .Limit(0)
            .Color = Convert.ToUInt32(Common.PlugInConstants.LimitsColor)
            .LineStyle = TxPenStyle.cPenLongDash
            .LineWidth = 1
            .FillStyle = TxBrushStyle.cBrushHorizontalLine
            .Style = TxiPlotLimitStyle.cHorizontalBetween
            .Enabled = False
            .PopupEnabled = False
            .UserCanMove = False
            .Visible = False

        End With

        'max averag value annotation
        .AddAnnotation()
        With .Annotation(1)
            .Reference = TxiPlotReferenceType.cXDataViewYChannel
            .ChannelName = "max"
            .Style = TxiPlotAnnotationStyle.cNoStyle
            .FontColor = Convert.ToUInt32(&HFF00)
            .X = 2
            .Visible = False
        End With

        'min average value annotation
        .AddAnnotation()
        With .Annotation(2)
            .Reference = TxiPlotReferenceType.cXDataViewYChannel
            .ChannelName = "max"
            .Style = TxiPlotAnnotationStyle.cNoStyle
            .FontColor = Convert.ToUInt32(&HFF00)
            .X = 2
            .Visible = False
        End With


        'add limit 2
        .AddLimit()
        With .Limit(1)
            .Color = Convert.ToUInt32(Common.PlugInConstants.DetectLevelColor)
            .LineStyle = TxPenStyle.cPenLongDash
            .LineWidth = 1
            .FillStyle = TxBrushStyle.cBrushHorizontalLine
            .Style = TxiPlotLimitStyle.cHorizontalBetween
            .Enabled = False
            .PopupEnabled = False
            .UserCanMove = False
            .Visible = False

        End With

    End With

    ' Fixed legend text colors, applied after the chart setup whether or not the steps above
    ' succeeded.
    xglLegend0.ForeColour = Color.Cyan
    xglLegend1.ForeColour = Color.Red
    xglLegend2.ForeColour = Color.Blue
    xglLegend3.ForeColour = Color.Green
    xglLegend4.ForeColour = Color.White

End Sub
''' <summary>
''' Clears the channels, adds an annotation and configures index 0 the same way InitGraph does,
''' bound to the channel named Average.
''' </summary>
Public Sub InitCursor()
    clearTrend()
    With AxiPlotX1

        .AddAnnotation()
        With .Annotation(0)
            .Reference = TxiPlotReferenceType.cPointToChannel
            .ChannelName = "Average"
            .Style = TxiPlotAnnotationStyle.cLineHorizontal
            .PenColor = Convert.ToUInt32(&HFFFF00)
            .PenStyle = TxPenStyle.cPenSolid
            .PenWidth = 2
            .Visible = False
        End With

    End With


End Sub
''' <summary>
''' Adds annotations until at least two exist, so that index 1 can be configured, and then adds one
''' more for index 2. Both limits are emptied with ClearAllElements and left hidden, and the min and
''' max channels are configured again.
''' </summary>
Public Sub InitLimit()
    clearTrend()
    With AxiPlotX1

        .AddAnnotation()

        If (.AnnotationCount < 2) Then
            .AddAnnotation()
        End If

        With .Annotation(1)
            .Reference = TxiPlotReferenceType.cXDataViewYChannel
            .ChannelName = "max"
            .Style = TxiPlotAnnotationStyle.cNoStyle
            .FontColor = Convert.ToUInt32(&HFF00)
            .X = 2
            .Visible = False
        End With


        .AddAnnotation()
        With .Annotation(2)
            .Reference = TxiPlotReferenceType.cXDataViewYChannel
            .ChannelName = "max"
            .Style = TxiPlotAnnotationStyle.cNoStyle
            .FontColor = Convert.ToUInt32(&HFF00)
            .X = 2
            .Visible = False
        End With


        'add the limts
        .AddLimit()
        With .Limit(0)
            .Color = Convert.ToUInt32(Common.PlugInConstants.LimitsColor)
            .LineStyle = TxPenStyle.cPenLongDash
            .LineWidth = 1
            .FillStyle = TxBrushStyle.cBrushHorizontalLine
            .Style = TxiPlotLimitStyle.cHorizontalBetween
            .Enabled = False
            .ClearAllElements()
            .PopupEnabled = False
            .UserCanMove = False
            .Visible = False

        End With

        .AddLimit()
        With .Limit(1)
            .Color = Convert.ToUInt32(Common.PlugInConstants.DetectLevelColor)
            .LineStyle = TxPenStyle.cPenLongDash
            .LineWidth = 1
            .FillStyle = TxBrushStyle.cBrushHorizontalLine
            .Style = TxiPlotLimitStyle.cHorizontalBetween
            .Enabled = False
            .ClearAllElements()
            .PopupEnabled = False
            .UserCanMove = False
            .Visible = False

        End With

        'setup channel 3(1), the min
        With .Channel(Common.PlugInConstants.ChannelMinimumIndex)
            .Name = "min"
            .Color = Convert.ToUInt32(Common.PlugInConstants.TrendMinimumColor)
            .TraceLineStyle = TxiPlotLineStyle.pldsDashedDotted
            .Enabled = False
            .PopupEnabled = False
            .VisibleInLegend = False
            .Visible = False

        End With


        'setup channel 2(1), the max
        With .Channel(1)
            .Name = "max"
            .Color = Convert.ToUInt32(&HC0)
            .TraceLineStyle = TxiPlotLineStyle.pldsDashedDotted
            .Enabled = False
            .PopupEnabled = False
            .VisibleInLegend = False
            .Visible = False
        End With


    End With

End Sub

'Clears all Channels
Public Sub clearTrend()
    ' Clears data from every channel and hides it, then shows channel 3 again. The chart therefore
    ' needs at least four channels; the data cursors also bind to channel 3 by name.
    With AxiPlotX1
        Dim channelIndex As Integer

        For channelIndex = 0 To .ChannelCount - 1
            .Channel(channelIndex).Clear()
            .Channel(channelIndex).Visible = False
        Next

        .Channel(3).Visible = True

    End With

End Sub

''' <summary>
''' Places the legends left to right from x = 55 with a 2-pixel gap, in the order 0, 1, 2, 4, 3.
''' Visible legends sit 10 pixels above the plot height. For trend graphs, hidden legends 1, 2, 4
''' and 3 still take a slot at the X scale's top. Example: with legend widths of 80, legend 0 sits
''' at 55, the next at 137 and the next at 219.
''' </summary>
Private Sub ResizeLegends()
    Try


        Dim intLeft As Single
        Dim intTop As Single

        intLeft = 55
        intTop = AxiPlotX1.Height - 10


        With xglLegend0
            If .Visible Then
                .Left = intLeft
                .Top = intTop
                .Anchor = AnchorStyles.Bottom
                intLeft += .Width + 2
            End If
        End With

        With xglLegend1
            If .Visible Then
                .Left = intLeft
                .Top = intTop

                intLeft += .Width + 2
                .Anchor = AnchorStyles.Bottom
            ElseIf Not GraphData Is Nothing AndAlso GraphData.GraphType = GraphType.TrendGraph Then
                .Left = intLeft
                .Top = xgsScaleX.Top
                .Anchor = AnchorStyles.Bottom
                intLeft += .Width + 2

            End If
        End With


        With xglLegend2
            If .Visible Then
                .Left = intLeft
                .Top = intTop
                intLeft += .Width + 2

            ElseIf Not GraphData Is Nothing AndAlso GraphData.GraphType = GraphType.TrendGraph Then
                .Left = intLeft
                .Top = xgsScaleX.Top
                intLeft += .Width + 2

            End If
        End With
        With xglLegend4
            If .Visible Then
                .Left = intLeft
                .Top = intTop
                intLeft += .Width + 2
            ElseIf Not GraphData Is Nothing AndAlso GraphData.GraphType = GraphType.TrendGraph Then
                .Left = intLeft
                .Top = xgsScaleX.Top
                intLeft += .Width + 2
            End If
        End With

        With xglLegend3
            If .Visible Then
                .Left = intLeft
                .Top = intTop
                intLeft += .Width + 2
            ElseIf Not GraphData Is Nothing AndAlso GraphData.GraphType = GraphType.TrendGraph Then
                .Left = intLeft
                .Top = xgsScaleX.Top
                intLeft += .Width + 2
            End If
        End With

    Catch e As Exception
        Throw
    End Try
End Sub
''' <summary>
''' Exits while a sync is being applied or while Synchronize is off. Otherwise it sends min and max
''' to the graph data, then min and span to the linked graph; the auto flag that the linked graph
''' returns is written back to this X scale.
''' </summary>
Private Sub SynchronizeSlave()
    Try
        Dim auto As Boolean
        'check if synch set
        If onSync Then Exit Sub
        If Not synchronizing Then Exit Sub

        With _iplGraph.XAxis(0)

            gphData.SyncXScale(.Min, .Max, xgsScaleX.AutoScale)

            If Not ucSlaveGraph Is Nothing Then
                auto = xgsScaleX.AutoScale
                ucSlaveGraph.SynchronizeX(gphData.GraphType, .Min, .Span, auto)
                xgsScaleX.AutoScale = auto
            End If
        End With
    Catch e As Exception
        Throw
    End Try
End Sub

Private Sub _iplGraph_OnXAxisCustomizeLabel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnXAxisCustomizeLabelEvent) Handles _iplGraph.OnXAxisCustomizeLabel
    Try

        ' And evaluates both sides, so gphData must be set whenever this event fires. Loop graphs
        ' keep the chart's own labels, and other types get the pipeline's label.
        If Me.hasPipeline And Not gphData.GraphType = GraphType.LoopGraph Then
            e.aLabel = gphPipeline.GetXLabel(e.value)
        End If

    Catch ex As Exception
        Throw
    End Try
End Sub

'Handles X axis minimum change events
Private Sub _iplGraph_OnXAxisMinChange(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnXAxisMinChangeEvent) Handles _iplGraph.OnXAxisMinChange
    Try
        If Not handleEvent Then Exit Sub
        ' Keeps the X autoscale control in step with the chart's tracking; waveform graphs leave
        ' it as it is.
        Select Case gphData.GraphType

            Case GraphType.TrendGraph
                xgsScaleX.AutoScale = AxiPlotX1.XAxis(0).TrackingEnabled

            Case GraphType.SnapshotGraph
                xgsScaleX.AutoScale = AxiPlotX1.XAxis(0).TrackingEnabled

            Case GraphType.WaveformGraph

            Case GraphType.RecordOption
                xgsScaleX.AutoScale = AxiPlotX1.XAxis(0).TrackingEnabled

            Case GraphType.LoopGraph
                xgsScaleX.AutoScale = AxiPlotX1.XAxis(0).TrackingEnabled
        End Select

    Catch e1 As Exception
        Throw
    End Try
End Sub

'Handles Y axis custom label events
Private Sub _iplGraph_OnYAxisCustomizeLabel(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnYAxisCustomizeLabelEvent) Handles _iplGraph.OnYAxisCustomizeLabel
    ' For non-waveform graphs, each label whose value is exactly 10000000 is replaced by the
    ' running counter, so the first such label reads 1 and the next reads 2.
    If (gphData.GraphType <> GraphType.WaveformGraph) And (e.value = 10000000) Then

        'label
        e.aLabel = yAxisMin
        yAxisMin += 1
    ElseIf (gphData.GraphType <> GraphType.WaveformGraph) And (yAxisMin = 0 And e.value = 0) Then

        yAxisMin = CLng(e.value)
    End If
End Sub
'Sets the Y-axis Minimum and span for all pipelines
Private Sub _iplGraph_OnYAxisMinChange(ByVal sender As Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnYAxisMinChangeEvent) Handles _iplGraph.OnYAxisMinChange
    ' Copies the chart's tracking state to the Y autoscale control. It resets to min 0 and span 1
    ' when the span is 10000000 or more, exactly 1E-300, or when min is exactly 1E+300, then
    ' passes the range to the pipeline, which has no Nothing check here.
    Try
        With _iplGraph.YAxis(0)
            xgsScaleY.AutoScale = .TrackingEnabled

            If .Span >= 10000000 Then
                .Min = 0
                .Span = 1
            End If

            If .Span = 1E-300 Then
                .Span = 1
                .Min = 0
            End If

            If .Min = 1E+300 Then
                .Min = 0
                .Span = 1
            End If

            gphPipeline.SetYScale(.Min, .Span, .TrackingEnabled)

        End With

    Catch e1 As Exception
        Throw
    End Try
End Sub

''' <summary>
''' InitializeComponent creates the designer controls that every other member uses.
''' </summary>
Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

End Sub

Private Sub GraphView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
    RaiseEvent GraphAreaClicked()
End Sub

Private Sub GraphView_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    ' Chart setup runs on load only when the shared IsInitNeeded flag is set.
    If Common.PlugInConstants.IsInitNeeded Then
        InitGraph()
    End If
End Sub

Private Sub GraphView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
    ' Only right-button presses raise OnRightClicked; other buttons are ignored.
    If e.Button = Windows.Forms.MouseButtons.Right Then
        RaiseEvent OnRightClicked(e)
    End If
End Sub

''' <summary>
''' Lays out title, plot, shape label and scale controls from the client size. Example: for a
''' 400×300 client and a 20-pixel title, the height becomes 310. Width becomes 394 and height 275
''' (310 − 20 − 15). The plot sits at (3,20) at 394×275, lblshape at top 295 with height 12, and the
''' X scale 12 above that.
''' </summary>
Private Sub GraphView_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
    Try
        Dim ctlWidth As Single
        Dim ctlHeight As Single

        Dim ctlLeftEdge As Single
        Dim ctlHMargin As Single
        Dim ctlVMargin As Single

        Dim ctlTopEdge As Single
        Dim ctlShapeHeight As Single

        ctlWidth = Me.ClientRectangle.Width
        ctlHeight = Me.ClientRectangle.Height + 10

        With lblGraphTitle
            ' Left is computed from the label's old width before Width is set to the full client
            ' width.
            .Left = ctlWidth / 2 - .Width / 2
            .Top = 0
            .Width = ctlWidth
            ctlHMargin = 3
            ctlVMargin = .Height
        End With

        ctlWidth -= 2 * ctlHMargin
        ctlHeight -= ctlVMargin + 15

        With AxiPlotX1
            .Left = ctlHMargin
            .Top = ctlVMargin
            .Width = ctlWidth
            .Height = ctlHeight

        End With

        ctlTopEdge = ctlVMargin + ctlHeight
        ctlShapeHeight = 15

        With lblshape
            .Left = ctlHMargin
            .Top = ctlTopEdge
            .Width = ctlWidth
            .Height = ctlShapeHeight - ctlHMargin
        End With

        ctlTopEdge = lblshape.Top
        With xgsScaleX
            .Left = (ctlWidth - .Width) - 50
            .Top = (ctlTopEdge) - 12
        End With

        With xgsScaleY
            .Left = 7
            .Top = AxiPlotX1.Top + 5
        End With

        ' Legends are placed after the plot height is final, because their top depends on it.
        ResizeLegends()

        ' The cursor button follows the statistics labels rather than the plot.
        Me.btnShowCursor.Top = lblVolumeLostValue.Top + 20
        Me.btnShowCursor.Left = lblCurrentCaption.Left + 10

        ' The frame-rate label sits 12 pixels to the left of the X scale, at the same height.
        With lblFrameRate
            .Top = xgsScaleX.Top + 3
            .Left = xgsScaleX.Left - .Width - 12
        End With

    Catch ex As Exception
        Throw
    End Try


End Sub


Private Sub xglLegend0_Click() Handles xglLegend0.Clicks
    Try
        ' Legend clicks pass the legend's index, which matches the Legend property index, and its
        ' current value to the pipeline.
        If Not gphPipeline Is Nothing Then
            gphPipeline.LegendChange(0, xglLegend0.Value)
        End If
    Catch e As Exception
        Throw
    End Try
End Sub
Private Sub xglLegend1_Click() Handles xglLegend1.Clicks

    Try
        If Not gphPipeline Is Nothing Then
            gphPipeline.LegendChange(1, xglLegend1.Value)
        End If
    Catch e As Exception
        Throw
    End Try
End Sub
Private Sub xglLegend2_Click() Handles xglLegend2.Clicks
    Try
        If Not gphPipeline Is Nothing Then
            gphPipeline.LegendChange(2, xglLegend2.Value)
        End If
    Catch e As Exception
        Throw
    End Try
End Sub
Private Sub xglLegend3_Click() Handles xglLegend3.Clicks
    Try
        If Not gphPipeline Is Nothing Then
            gphPipeline.LegendChange(3, xglLegend3.Value)
        End If
    Catch e As Exception
        Throw
    End Try
End Sub
Private Sub xglLegend4_Click() Handles xglLegend4.Clicks
    Try
        If Not gphPipeline Is Nothing Then
            gphPipeline.LegendChange(4, xglLegend4.Value)
        End If
    Catch e As Exception
        Throw
    End Try
End Sub

''' <summary>
''' Zoom multiplies the span (100 becomes 110 for ZoomIn, 90 for ZoomOut), and shifting moves min by
''' one span (min 0, span 100, ScaleRight gives min 100). auto stays False except when autoscale is
''' toggled, so any other action turns autoscale off. For waveforms, autoscale first resets to min 0
''' and the default span.
''' </summary>
Private Sub xgsScaleX_ScaleAction(ByVal egsAction As ScaleXView.EGraphScaleAction) Handles xgsScaleX.ScaleAction
    Try
        If gphPipeline Is Nothing Then Exit Sub


        Dim enableSetXSpan As Boolean
        Dim auto As Boolean
        Dim bWaveformEnable As Boolean
        Dim minimum As Long
        Dim span As Long

        With _iplGraph.XAxis(0)
            If gphData.GraphType = GraphType.WaveformGraph Then
                bWaveformEnable = False
                ' bWaveformEnable is True only when the span differs from the default and the
                ' minimum is not 0; it is read before the autoscale reset below.
                If Not .Span = Common.PlugInConstants.WaveformDefaultScale And Not .Min = 0 Then
                    bWaveformEnable = True
                End If

                If xgsScaleX.AutoScale Then
                    .Min = 0
                    .Span = Common.PlugInConstants.WaveformDefaultScale
                End If

            End If

            'get current settings
            span = CLng(.Span)

            minimum = CLng(.Min)

        End With

        Select Case egsAction
            Case ScaleXView.EGraphScaleAction.ZoomIn
                span = CLng(span * 1.1)
            Case ScaleXView.EGraphScaleAction.ZoomOut
                span = CLng(span * 0.9)
            Case ScaleXView.EGraphScaleAction.ScaleRight
                minimum += span
            Case ScaleXView.EGraphScaleAction.ScaleLeft
                minimum -= span
            Case ScaleXView.EGraphScaleAction.ToggleAutoScale
                auto = xgsScaleX.AutoScale
        End Select
        If gphData.GraphType = GraphType.WaveformGraph Then
            ' A waveform autoscale toggle at the default view changes only the span; every other
            ' case sets both min and span.
            enableSetXSpan = (bWaveformEnable Or egsAction <> ScaleXView.EGraphScaleAction.ToggleAutoScale)
            If enableSetXSpan Then
                gphPipeline.SetXScale(minimum, span, auto)
            Else
                If gphData.GraphType = GraphType.WaveformGraph Then
                    Call gphPipeline.SetXSpan(span)
                End If
            End If

        Else
            gphPipeline.SetXScale(minimum, span, auto)

        End If

        xgsScaleX.AutoScale = auto
    Catch e As Exception

        Throw
    End Try
End Sub

''' <summary>
''' The step is 10 % of the old span, so zooming keeps the center. Example: min 0, span 10 gives
''' ZoomIn min −1, span 12 and ZoomOut min 1, span 8, both centered on 5. Up and down shift by a
''' whole span. As on the X axis, only a toggle keeps autoscale on.
''' </summary>
Private Sub xgsScaleY_ScaleAction(ByVal egsAction As ScaleYView.EGraphScaleAction) Handles xgsScaleY.ScaleAction
    Try

        If gphPipeline Is Nothing Then Exit Sub

        Dim auto As Boolean


        With AxiPlotX1.YAxis(0)
            Dim span = .Span
            Dim minimum = .Min

            Dim incr As Double = span * 0.1
            Select Case egsAction
                Case ScaleYView.EGraphScaleAction.ZoomIn
                    span *= 1.2
                    minimum -= incr
                Case ScaleYView.EGraphScaleAction.ZoomOut
                    span *= 0.8
                    minimum += incr
                Case ScaleYView.EGraphScaleAction.ScaleDown
                    minimum -= span
                Case ScaleYView.EGraphScaleAction.ScaleUp
                    minimum += span
                Case ScaleYView.EGraphScaleAction.ToggleAutoScale
                    auto = xgsScaleY.AutoScale
            End Select

            gphPipeline.SetYScale(minimum, span, auto)
            xgsScaleY.AutoScale = auto
        End With

    Catch e As Exception
        Throw
    End Try
End Sub

Private Sub AxiPlotX1_OnClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxiPlotX1.OnClick
    ' A click on the chart raises the same event as a click on the control.
    RaiseEvent GraphAreaClicked()
End Sub

Private Sub AxiPlotX1_OnMouseDown(ByVal sender As System.Object, ByVal e As AxiPlotLibrary.IiPlotXEvents_OnMouseDownEvent) Handles AxiPlotX1.OnMouseDown
    ' Button code 2 with no shift key is forwarded as a right-click.
    If (e.button = 2 And e.shift = 0) Then
        ' Moves the chart coordinates into control space: x by the width difference between
        ' control and chart, y by the title height.
        Me.GraphView_MouseDown(sender, New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Right, 0, e.x + (Me.Width - Me.AxiPlotX1.Width), e.y + Me.lblGraphTitle.Height, 0))
    End If
End Sub
Private Sub lblshape_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblshape.Click
    RaiseEvent GraphAreaClicked()
End Sub

Private Sub lblshape_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblshape.MouseDown
    If (e.Button = MouseButtons.Right) Then

        ' The shape label lies below the plot, so y is also offset by the plot height.
        Me.GraphView_MouseDown(sender, New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Right, 0, e.X + (Me.Width - Me.AxiPlotX1.Width), e.Y + Me.lblGraphTitle.Height + Me.AxiPlotX1.Height, 0))

    End If
End Sub
Private Sub lblGraphTitle_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblGraphTitle.MouseDown
    If (e.Button = MouseButtons.Right) Then

        ' The title is centered, so x is offset by half the width difference.
        Me.GraphView_MouseDown(sender, New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Right, 0, e.X + ((Me.Width - Me.lblGraphTitle.Width) / 2), e.Y, 0))

    End If

End Sub

Public Sub LogError(ByVal text As String, ByVal exception As String)
    Try
        ' Appends the current time in the current culture to the message. If logging fails, the
        ' stack trace goes to Trace and the exception is rethrown.
        Common.LogClass.LogMessages(Me, text & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exception, Common.EnumMessageType.Error)
    Catch exp As Exception
        System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & exp.StackTrace)
        Throw
    End Try
End Sub

''' <summary>
''' Toggles the button text first. Both cursors are then configured and shown, and if the text now
''' reads Show Cursor both are hidden again, so cursors are visible only while the button offers
''' Hide Cursor.
''' </summary>
Private Sub btnShowCursor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowCursor.Click
    Dim verticalDataCursor As iPlotLibrary.iPlotDataCursorX
    Dim horizontalDataCursor As iPlotLibrary.iPlotDataCursorX


    '-------------------------------------------------------------------------------------+
    ' change the text for the cusor button                                                |
    '-------------------------------------------------------------------------------------+
    If StrComp(Me.btnShowCursor.Text, commonClassObj.LanguageSet.Translate("VTPlus", "20266::Show Cursor"), CompareMethod.Text) = 0 Then
        btnShowCursor.Text = commonClassObj.LanguageSet.Translate("VTPlus", "20267::Hide Cursor")
    Else
        btnShowCursor.Text = commonClassObj.LanguageSet.Translate("VTPlus", "20266::Show Cursor")
    End If

    '-------------------------------------------------------------------------------------+
    ' setting up the vertical cursor (Average)
    '-------------------------------------------------------------------------------------+
    verticalDataCursor = _iplGraph.DataCursor(0)
    ' Both cursors bind to channel 3 by name, the channel clearTrend always leaves visible.
    verticalDataCursor.ChannelName = _iplGraph.Channel(3).Name
    verticalDataCursor.Color = CUInt(&HFF00)
    verticalDataCursor.Style = TxiPlotDataCursorStyle.cGraphDataCursorVerticalAverage
    verticalDataCursor.HintPosition = 0
    verticalDataCursor.MenuItemVisibleDeltaX = False
    verticalDataCursor.MenuItemVisibleDeltaY = False
    verticalDataCursor.MenuItemVisibleInverseDeltaX = False
    verticalDataCursor.MenuItemVisibleValueX = False
    verticalDataCursor.MenuItemVisibleValueXY = False
    verticalDataCursor.MenuItemVisibleValueY = False
    verticalDataCursor.PopupEnabled = False
    verticalDataCursor.Visible = True

    '-------------------------------------------------------------------------------------+
    ' setting up the horizontal cursor
    '-------------------------------------------------------------------------------------+
    horizontalDataCursor = _iplGraph.DataCursor(1)
    horizontalDataCursor.Color = CUInt(&HFFFF00)
    horizontalDataCursor.ChannelName = _iplGraph.Channel(3).Name
    horizontalDataCursor.Style = TxiPlotDataCursorStyle.cGraphDataCursorHorizontal
    horizontalDataCursor.HintPosition = 0
    horizontalDataCursor.MenuItemVisibleDeltaX = False
    horizontalDataCursor.MenuItemVisibleDeltaY = False
    horizontalDataCursor.MenuItemVisibleInverseDeltaX = False
    horizontalDataCursor.MenuItemVisibleValueX = False
    horizontalDataCursor.MenuItemVisibleValueXY = False
    horizontalDataCursor.MenuItemVisibleValueY = False
    horizontalDataCursor.PopupEnabled = False
    horizontalDataCursor.Visible = True

    If StrComp(Me.btnShowCursor.Text, commonClassObj.LanguageSet.Translate("VTPlus", "20266::Show Cursor"), CompareMethod.Text) = 0 Then
        verticalDataCursor.Visible = False
        horizontalDataCursor.Visible = False
    End If

End Sub

''' <summary>
''' Restores pointer positions from saved settings: cursor 0 takes the horizontal percent points and
''' cursor 1 the vertical ones. Both cursors are shown without changing the button text, so
''' CursorVisible can still report False.
''' </summary>
Public Sub ShowCursor(ByVal setting As GraphSettings)
    Dim verticalDataCursor As iPlotLibrary.iPlotDataCursorX
    Dim horizontalDataCursor As iPlotLibrary.iPlotDataCursorX


    '-------------------------------------------------------------------------------------+
    ' setting up the vertical cursor (Average)
    '-------------------------------------------------------------------------------------+
    verticalDataCursor = _iplGraph.DataCursor(0)
    verticalDataCursor.ChannelName = _iplGraph.Channel(3).Name
    verticalDataCursor.Color = CUInt(&HFF00)
    verticalDataCursor.Pointer1Position = setting.CursorHorizontalPercentPoint1
    verticalDataCursor.Pointer2Position = setting.CursorHorizontalPercentPoint2
    verticalDataCursor.Style = TxiPlotDataCursorStyle.cGraphDataCursorVerticalAverage
    verticalDataCursor.HintPosition = 0
    verticalDataCursor.MenuItemVisibleDeltaX = False
    verticalDataCursor.MenuItemVisibleDeltaY = False
    verticalDataCursor.MenuItemVisibleInverseDeltaX = False
    verticalDataCursor.MenuItemVisibleValueX = False
    verticalDataCursor.MenuItemVisibleValueXY = False
    verticalDataCursor.MenuItemVisibleValueY = False
    verticalDataCursor.PopupEnabled = False
    verticalDataCursor.Visible = True

    '-------------------------------------------------------------------------------------+
    ' setting up the horizontal cursor
    '-------------------------------------------------------------------------------------+
    horizontalDataCursor = _iplGraph.DataCursor(1)
    horizontalDataCursor.Color = CUInt(&HFFFF00)
    horizontalDataCursor.ChannelName = _iplGraph.Channel(3).Name
    horizontalDataCursor.Pointer1Position = setting.CursorVerticalPercentPoint1
    horizontalDataCursor.Pointer2Position = setting.CursorVerticalPercentPoint2
    horizontalDataCursor.Style = TxiPlotDataCursorStyle.cGraphDataCursorHorizontal
    horizontalDataCursor.HintPosition = 0
    horizontalDataCursor.MenuItemVisibleDeltaX = False
    horizontalDataCursor.MenuItemVisibleDeltaY = False
    horizontalDataCursor.MenuItemVisibleInverseDeltaX = False
    horizontalDataCursor.MenuItemVisibleValueX = False
    horizontalDataCursor.MenuItemVisibleValueXY = False
    horizontalDataCursor.MenuItemVisibleValueY = False
    horizontalDataCursor.PopupEnabled = False
    horizontalDataCursor.Visible = True

End Sub

#Region " Getting Cursor Horizontal Line property "
''' <summary>
''' Takes the smaller of cursor 0's two pointers and divides it by 100 before converting it on the Y
''' axis. For example, pointers at 70 and 30 pass 0.3.
''' </summary>
Public Function GetCursorHorizontalPosition1() As Double
    Dim dataCursor As iPlotLibrary.iPlotDataCursorX
    Dim value As Double
    dataCursor = _iplGraph.DataCursor(0)
    If dataCursor.Pointer1Position < dataCursor.Pointer2Position Then
        value = dataCursor.Pointer1Position
    Else
        value = dataCursor.Pointer2Position
    End If
    Return _iplGraph.YAxis(0).PercentToPosition(value / 100)
End Function

''' <summary>
''' Same as GetCursorHorizontalPosition1 but uses the larger pointer, so position 1 is never above
''' position 2 whichever pointer the user dragged.
''' </summary>
Public Function GetCursorHorizontalPosition2() As Double
    Dim dataCursor As iPlotLibrary.iPlotDataCursorX
    Dim value As Double

    dataCursor = _iplGraph.DataCursor(0)

    If dataCursor.Pointer1Position > dataCursor.Pointer2Position Then
        value = dataCursor.Pointer1Position
    Else
        value = dataCursor.Pointer2Position
    End If
    Return _iplGraph.YAxis(0).PercentToPosition(value / 100)
End Function

''' <summary>
''' Returns the cursor's own Y reading for cursor 0, without any conversion.
''' </summary>
Public Function GetCursorHorizontalDifference() As Double
    Dim dataCursor As iPlotLibrary.iPlotDataCursorX

    dataCursor = _iplGraph.DataCursor(0)
    Return dataCursor.ValueY
End Function

#End Region

#Region " Getting Cursor Vertical Line property "
''' <summary>
''' Same ordering as the horizontal getters, but for cursor 1 converted on the X axis.
''' </summary>
Public Function GetCursorVerticalPosition1() As Double
    Dim dataCursor As iPlotLibrary.iPlotDataCursorX
    Dim value As Double

    dataCursor = _iplGraph.DataCursor(1)

    If dataCursor.Pointer1Position < dataCursor.Pointer2Position Then
        value = dataCursor.Pointer1Position
    Else
        value = dataCursor.Pointer2Position
    End If
    Return _iplGraph.XAxis(0).PercentToPosition(value / 100)
End Function

Public Function GetCursorVerticalPosition2() As Double
    Dim dataCursor As iPlotLibrary.iPlotDataCursorX
    Dim value As Double

    dataCursor = _iplGraph.DataCursor(1)
    If dataCursor.Pointer1Position > dataCursor.Pointer2Position Then
        value = dataCursor.Pointer1Position
    Else
        value = dataCursor.Pointer2Position
    End If
    Return _iplGraph.XAxis(0).PercentToPosition(value / 100)
End Function

#End Region

#Region " Cursor Horizontal Percent Position "
''' <summary>
''' Returns the raw pointer value without conversion, in the form ShowCursor reads back from
''' CursorHorizontalPercentPoint1.
''' </summary>
Public Function GetCursorHorizontalPercentPosition1() As Double
    Dim dataCursor As iPlotLibrary.iPlotDataCursorX
    Dim value As Double

    dataCursor = _iplGraph.DataCursor(0)

    If dataCursor.Pointer1Position < dataCursor.Pointer2Position Then
        value = dataCursor.Pointer1Position
    Else
        value = dataCursor.Pointer2Position
    End If

    Return value
End Function


''' <summary>
''' Larger raw pointer of cursor 0; paired with CursorHorizontalPercentPoint2 in ShowCursor.
''' </summary>
Public Function GetCursorHorizontalPercentPosition2() As Double
    Dim dataCursor As iPlotLibrary.iPlotDataCursorX
    Dim value As Double

    dataCursor = _iplGraph.DataCursor(0)

    If dataCursor.Pointer1Position > dataCursor.Pointer2Position Then
        value = dataCursor.Pointer1Position
    Else
        value = dataCursor.Pointer2Position
    End If

    Return value

End Function
#End Region

#Region " Cursor Vertical Percent Position "
''' <summary>
''' Smaller raw pointer of cursor 1; ShowCursor restores it from CursorVerticalPercentPoint1.
''' </summary>
Public Function GetCursorVerticalPercentPosition1() As Double
    Dim dataCursor As iPlotLibrary.iPlotDataCursorX
    Dim value As Double

    dataCursor = _iplGraph.DataCursor(1)

    If dataCursor.Pointer1Position < dataCursor.Pointer2Position Then
        value = dataCursor.Pointer1Position
    Else
        value = dataCursor.Pointer2Position
    End If

    Return value
End Function

''' <summary>
''' Larger raw pointer of cursor 1, matching CursorVerticalPercentPoint2.
''' </summary>
Public Function GetCursorVerticalPercentPosition2() As Double
    Dim dataCursor As iPlotLibrary.iPlotDataCursorX
    Dim value As Double

    dataCursor = _iplGraph.DataCursor(1)
    If dataCursor.Pointer1Position > dataCursor.Pointer2Position Then
        value = dataCursor.Pointer1Position
    Else
        value = dataCursor.Pointer2Position
    End If

    Return value


End Function

#End Region
''' <summary>
''' Returns the cursor's own X reading for cursor 1, without any conversion.
''' </summary>
Public Function GetCursorVerticalDifference() As Double
    Dim dataCursor As iPlotLibrary.iPlotDataCursorX

    dataCursor = _iplGraph.DataCursor(1)
    Return dataCursor.ValueX
End Function


End Class

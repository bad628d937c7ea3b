' Fills a WinForms TreeView, taken from an IResultView, with three groups of measured data: trends
' with their parameters, and snapshots and recordings with their waveforms, followed by a comments
' entry. It also keeps each item's PrintOnReport flag in step with its checkbox. LoadUserControls
' must run first, because it stores the trend, snapshot and recording collections in fields that
' the check and double-click handlers later look up by node Name. Each node holds its kind in Tag
' as the string form of a NodeType value, and each leaf's Name is built as parentKey;itemKey.
' NodeChecked carries check changes down and up the tree levels and writes them back through
' UpdatePrintOnReport, while NodeDoubleClick resolves the selected leaf to an IGraphData and asks
' the result form to show it.
Imports Common
Imports Graph
Imports System.Text
Imports System.Windows.Forms
''' <summary>
''' 'This presenter object is used to initialize the user control,
''' populating the user control tree nodes with meta data related to 
''' the measured values and creating user defined objects. Please note 
''' that this class does not have any direct reference to database.
''' </summary>
Public Class ResultViewPresenter

    ''' <summary>
    ''' The view supplies both the TreeView that is filled here and the result form that displays
    ''' graphs on double-click.
    ''' </summary>
    Private resultViewObject As IResultView
    ''' <summary>
    ''' Holds the whole TreeView control, not a single node, and every Nodes.Find call in this class
    ''' searches all of it.
    ''' </summary>
    Private treeNode As TreeView
    ''' <summary>
    ''' Provides the language set used by Translate and by the comments label, and is created in the
    ''' constructor.
    ''' </summary>
    Private commonObject As Common.PlugInConstants
    ''' <summary>
    ''' These three collections are stored by LoadUserControls and later indexed by node Name in
    ''' NodeDoubleClick and UpdatePrintOnReport, so until LoadUserControls has run they are Nothing.
    ''' </summary>
    Private trendCollection As BETrendCollection
    Private snapShotCollection As BESnapshotColl
    Private recordingCollection As BERecordOptionData
    ''' <summary>
    ''' Passed unchanged to ShowWindow through StackValueDisplay when a leaf is double-clicked.
    ''' </summary>
    Private stackDisplayed As Boolean
    ''' <summary>
    ''' Passed to ShowWindow through TestElementId when a leaf is double-clicked.
    ''' </summary>
    Private testID As Long
    Private commonClassObject As PlugInConstants

    ''' <summary>
    ''' These Shared fields belong to the class, so every presenter instance reads and writes the
    ''' same three values.
    ''' </summary>
    Public Shared str_LeaktestCommentValue As String
    Public Shared str_FullBreadthCommentValue As String
    Public Shared str_LabelName As String

#Region "Enumberation Constants"
    ''' <summary>
    '''  Enumeration constants for NodeType.
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum NodeType

        ''' <summary>
        '''Value to identify root node.
        ''' </summary>
        ''' <remarks></remarks>
        RootNode = 0

        ''' <summary>
        '''Value to identify trend node.
        ''' </summary>
        ''' <remarks></remarks>
        TrendNode

        ''' <summary>
        '''Value to identify snapshot node.
        ''' </summary>
        ''' <remarks></remarks>
        SnapShotNode

        ''' <summary>
        '''Value to identify parameter node
        ''' </summary>
        ''' <remarks></remarks>
        ParameterNode

        ''' <summary>
        '''Value to identify snapshot waveform node
        ''' </summary>
        ''' <remarks></remarks>
        SnapShotWaveFormNode

        ''' <summary>
        '''Value to identify recording waveform node.
        ''' </summary>
        ''' <remarks></remarks>
        RecordingtWaveFormNode

        ''' <summary>
        ''' Value to identify recording node.
        ''' </summary>
        ''' <remarks></remarks>
        RecordNode
    End Enum
#End Region

#Region "PropertyDeclaration"
    ''' <summary>
    ''' NodeDoubleClick reads this at the moment of the double-click, so the value current then is
    ''' the one handed to ShowWindow.
    ''' </summary>
    Public Property StackValueDisplay() As Boolean
        '''<summary>
        'Getting the value True or False for displaying StackValue
        '''</summary>
        ''' <param></param>
        ''' <returns>value True or False</returns>
        ''' <remarks></remarks>
        Get
            Return stackDisplayed
        End Get
        Set(ByVal value As Boolean)
            stackDisplayed = value
        End Set
    End Property

    ''' <summary>
    ''' Like StackValueDisplay, this is read when a leaf is double-clicked, so set it before the
    ''' user can open a graph.
    ''' </summary>
    Public Property TestElementId() As Long
        '''<summary>
        ''' Get the testElementId for different selectedSnapshot
        ''' </summary>
        ''' <param></param>
        ''' <returns>testID </returns>
        ''' <remarks></remarks>
        Get
            Return testID
        End Get
        Set(ByVal value As Long)
            testID = value
        End Set
    End Property
#End Region

#Region "Constructors"

    '''<summary>
    'Initializing a new instance of the class
    '''</summary>
    '''<param></param>
    '''<remarks></remarks>
    Public Sub New(ByVal viewObject As IResultView)
        Try
            'Create reference to the view
            resultViewObject = viewObject
            ' The TreeView is fetched once here and reused by every tree-building and event method
            ' that follows.
            treeNode = resultViewObject.TreeNodeControl
            'Creates instance of the Common object
            commonObject = New Common.PlugInConstants()
        Catch exObject As GasFlowAnalyzerException
            ' Each catch logs the same message and rethrows with a bare Throw, which keeps the
            ' original exception and its stack for the caller; the typed catches differ only in
            ' type, so every exception is handled alike.
            LogError("Exception when creating new instance of the class.", exObject.StackTrace)
            Throw
        Catch exObject As System.Runtime.InteropServices.COMException
            LogError("Exception when creating new instance of the class.", exObject.StackTrace)
            Throw
        Catch exObject As Exception
            LogError("Exception when creating new instance of the class.", exObject.StackTrace)
            Throw
        End Try
    End Sub

#End Region

#Region "Methods"
    ''' <summary>
    ''' The parameter is typed Object, so get_Comment, Trends, Snapshots, RecordOption and
    ''' CommentVisible are resolved by late binding, and a missing member fails only at run time.
    ''' </summary>
    Public Sub LoadUserControls(ByVal resultValue As Object)
        Try
            'Initializes the user control with recorded values present in ResultDTO
            resultViewObject.Comments = resultValue.get_Comment
            ' The collections are stored before any node is built, so that later check and
            ' double-click events can map nodes back to these same objects.
            trendCollection = resultValue.Trends
            snapShotCollection = resultValue.Snapshots
            recordingCollection = resultValue.RecordOption

            'Create the tree nodes
            CreateTrendTree(trendCollection)
            ' The order of these calls fixes the order of the roots: Trends, Snapshots, Record,
            ' then Comments; a group that is Nothing or has no items gets no root at all.
            CreateSnapShotTree(snapShotCollection)
            ' The comments node added after this has only text, with no Name and no Tag, so
            ' NodeChecked and NodeDoubleClick match none of their cases for it.
            CreateRecordingTree(recordingCollection)

            ' Add comments node
            treeNode.Nodes.Add(commonObject.LanguageSet.Translate("VTPlus", "20910::Comments"))

            ' Hide comments.
            resultValue.CommentVisible = False

            If (Not (trendCollection Is Nothing) And Not (snapShotCollection Is Nothing) And Not (recordingCollection Is Nothing)) Then

                If (trendCollection.Count = 0 And snapShotCollection.Count = 0 And recordingCollection.Count = 0) Then
                End If
            End If
        Catch exObject As GasFlowAnalyzerException
            LogError("Exception when loading the control.", exObject.StackTrace)
            Throw
        Catch exObject As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", exObject.StackTrace)
            Throw
        Catch exObject As Exception
            LogError("Exception when loading the control.", exObject.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Create tree containing Trends and Parameters and populates tree nodes with Trends and Parameters.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CreateTrendTree(ByVal trendObject As BETrendCollection)
        Dim node As TreeNode
        ' Builds the root named "T", adds each trend beneath it through AddTrend, and then checks
        ' the root only if every trend node ended up checked.
        Try
            'Exit if there is no trend or trend parameter.
            If (trendObject Is Nothing) Then Return
            ' A zero or negative count returns before any root is created, so an empty collection
            ' leaves no Trends entry in the tree.
            If (trendObject.Count <= 0) Then Return

            ' Add trend root.
            node = treeNode.Nodes.Add("T", Translate("20831::Trends"))
            node.Expand()
            ' CStr of an enum gives its numeric text, so tags are "0" for RootNode, "1" for
            ' TrendNode and so on up to "6" for RecordNode; every comparison in this class uses
            ' the same CStr form.
            node.Tag = CStr(NodeType.RootNode)
            'Add all the trends
            If Not (trendObject Is Nothing) Then

                ' The loop runs from 1 to Count, so the collection is indexed from 1, and the
                ' parent is passed by its Name "T" so that AddTrend can find it again.
                For counter As Integer = 1 To trendObject.Count
                    AddTrend(trendObject(counter), "T")
                Next
            End If
            ' Update the checked status.
            node.Checked = AllChildrenChecked(node)
        Catch exObject As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", exObject.StackTrace)
            Throw
        Catch exObject As Exception
            LogError("Exception when loading the control.", exObject.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Create tree containing Snapshots and populates tree nodes with snapshots.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CreateSnapShotTree(ByVal snapshotValue As BESnapshotColl)
        Dim node As TreeNode
        Try
            'Exit if there is no snapshots.
            If (snapshotValue Is Nothing) Then Return
            ' Same early exit as for trends: no snapshots means no Snapshots root.
            If (snapshotValue.Count <= 0) Then Return

            ' Add snapshot root.
            node = treeNode.Nodes.Add("S", Translate("20826::Snapshots"))
            node.Expand()
            node.Tag = CStr(NodeType.RootNode)
            'Add all the snapshots
            If Not (snapshotValue Is Nothing) Then

                For counter As Integer = 1 To snapshotValue.Count

                    ' Unlike the trend loop, this passes the parent node itself, although
                    ' AddSnapshot still finds it again by its Name "S".
                    AddSnapshot(snapshotValue.snapShots(counter), node)
                Next
            End If

            ' Update the checked status.
            node.Checked = AllChildrenChecked(node)
        Catch exObject As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", exObject.StackTrace)
            Throw
        Catch exObject As Exception
            LogError("Exception when loading the control.", exObject.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Create tree containing Recording and populates tree nodes with recording.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CreateRecordingTree(ByVal recordingValue As BERecordOptionData)
        Dim node As TreeNode
        Try
            'Exit if there is no recordings.
            If (recordingValue Is Nothing) Then Return
            ' With no recordings, no Record root is added.
            If (recordingValue.Count <= 0) Then Return

            ' Add recording root.
            node = treeNode.Nodes.Add("R", Translate("20701::Record"))
            node.Expand()
            node.Tag = CStr(NodeType.RootNode)
            'Add all the recordings
            If Not (recordingValue Is Nothing) Then

                For counter As Integer = 1 To recordingValue.Count
                    ' Each recording is a BEWaveformData, handled by AddRecord in the same way
                    ' snapshots are handled.
                    AddRecord(recordingValue.RecordOption(counter), node)
                Next
            End If

            ' Update the checked status.
            node.Checked = AllChildrenChecked(node)
        Catch exObject As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", exObject.StackTrace)
            Throw
        Catch exObject As Exception
            LogError("Exception when loading the control.", exObject.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handle the check state of parent, child and all nodes in between.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub NodeChecked(ByVal node As TreeNode, ByVal locked As Boolean)
        ' Avoid recursive calling of this routine when user clicked the checkbox.
        Static methodInUse As Boolean = False
        ' Reads node.Checked as the new state, pushes it down to the children and recomputes the
        ' parents; the locked test comes before the guard flag is set, so a locked call leaves the
        ' flag untouched.
        Try
            ' Ignore clicks when busy or selected node is in the initial screen.
            If locked = True Or methodInUse = True Then Return
            ' Set before any Checked assignment below, because changing TreeNode.Checked raises
            ' the TreeView's check events; if those events are routed back here, the nested call
            ' sees the flag and returns at once. A Static local in an instance method is kept
            ' separately for each presenter.
            methodInUse = True

            ' Tag is compared as a string, so a node with no Tag, such as the comments node,
            ' matches no case and nothing changes.
            Select Case node.Tag
                ' Single item is selected.
                Case CStr(NodeType.ParameterNode), CStr(NodeType.RecordingtWaveFormNode), CStr(NodeType.SnapShotWaveFormNode)

                    ' Update main choice list.
                    UpdatePrintOnReport(node.Parent)

                    ' Update parent and grand parent.
                    node.Parent.Checked = AllChildrenChecked(node.Parent)
                    ' The whole sibling set is first written back by UpdatePrintOnReport on the
                    ' parent; then the parent group and the root are recomputed. Example:
                    ' unchecking one of three snapshot waveforms makes the snapshot node false and
                    ' then the Snapshots root false.
                    node.Parent.Parent.Checked = AllChildrenChecked(node.Parent.Parent)

                ' The root's new state is copied to every child tagged as a group node and from
                ' there to that group's leaves.
                Case CStr(NodeType.RootNode)

                    ' Check or unchecked all children.
                    Dim objItem As TreeNode
                    For childCounter As Integer = 0 To node.Nodes.Count - 1
                        objItem = node.Nodes(childCounter)

                        If objItem.Tag = CStr(NodeType.TrendNode) Or _
                           objItem.Tag = CStr(NodeType.SnapShotNode) Or _
                           objItem.Tag = CStr(NodeType.RecordNode) Then

                            ' Update children state first.
                            objItem.Checked = node.Checked

                            ' CheckAllChildren copies objItem.Checked, so objItem must be set
                            ' first; doing these two steps in the other order would copy the old
                            ' state down to the leaves.
                            CheckAllChildren(objItem)

                            ' Update parent.
                            Select Case objItem.Tag
                                ' All three branches make the same call, because
                                ' UpdatePrintOnReport picks the collection itself from the tag.
                                Case CStr(NodeType.SnapShotNode)
                                    ' update snapshot nodes to choice list.
                                    UpdatePrintOnReport(objItem)
                                Case CStr(NodeType.TrendNode)

                                    ' Update trend parameter nodes to choice list.
                                    UpdatePrintOnReport(objItem)
                                Case CStr(NodeType.RecordNode)
                                    UpdatePrintOnReport(objItem)
                            End Select
                        End If
                    Next
                ' Group case: the leaves follow the group's new state, and then the root is
                ' recomputed. Example: rechecking the last unchecked snapshot makes the Snapshots
                ' root checked again.
                Case CStr(NodeType.TrendNode), CStr(NodeType.SnapShotNode), CStr(NodeType.RecordNode)

                    ' Check or unchecked all children
                    CheckAllChildren(node)

                    ' update  current and all child nodes to choice list.
                    UpdatePrintOnReport(node)

                    ' Update parent.
                    node.Parent.Checked = AllChildrenChecked(node.Parent)
            End Select

            ' Cleared only after every Checked assignment above, so that events raised by those
            ' assignments are still ignored.
            methodInUse = False

        Catch exObject As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", exObject.StackTrace)
            Throw
        Catch exObject As Exception
            LogError("Exception when loading the control.", exObject.StackTrace)
            Throw
        End Try
    End Sub

    '''<summary>
    ''' Handle the double click of any node in the control.
    '''</summary>
    '''<param></param>
    '''<remarks></remarks>
    Public Sub NodeDoubleClick(ByVal locked As Boolean)
        ' graphObject stays Nothing unless the selected node is a leaf whose data can be resolved;
        ' in every other case the method ends without showing anything.
        Dim graphObject As IGraphData = Nothing
        Dim spitKey() As String
        Try

            ' Ignore clicks when busy or selected node is in the initial screen.
            If locked = True Then Return

            ' Get the reference to the click item.
            If Not (treeNode.SelectedNode Is Nothing) Then

                ' Display item for selected nodes
                Dim selNode As TreeNode = treeNode.SelectedNode
                ' Root, group and comments nodes fall through every case here.
                Select Case selNode.Tag
                    Case CStr(NodeType.ParameterNode)
                        ' A leaf's parent Name is the trend key, so here the collection is indexed
                        ' by key and not by position.
                        Dim objTrendData As BETrendData = trendCollection(selNode.Parent.Name)
                        If Not (objTrendData Is Nothing) Then
                            ' Leaf Names are built as parentKey;itemKey, so index 1 holds the item
                            ' key; for example "T1;P2" splits into "T1" and "P2", and
                            ' Parameter("P2") is read. A ';' inside the parent key would shift the
                            ' parts.
                            spitKey = treeNode.SelectedNode.Name.Split(";"c)
                            graphObject = objTrendData.Parameter(spitKey(1))
                        End If

                    Case CStr(NodeType.SnapShotWaveFormNode)
                        Dim objWaveFormData As BEWaveformData = snapShotCollection(selNode.Parent.Name)
                        If Not (objWaveFormData Is Nothing) Then
                            spitKey = treeNode.SelectedNode.Name.Split(";"c)
                            ' A waveform is shown only if its Key equals one of these six fixed
                            ' strings; any other key leaves graphObject Nothing.
                            Select Case spitKey(1)
                                Case "FLOW"
                                    graphObject = objWaveFormData.FlowTable
                                Case "AIRPRESS"
                                    graphObject = objWaveFormData.AirwayPressure
                                Case "HIGHPRESS"
                                    graphObject = objWaveFormData.HighPressure
                                Case "LOWPRESS"
                                    graphObject = objWaveFormData.LowPressure
                                Case "VOL"
                                    graphObject = objWaveFormData.VolumeTable
                                Case "OXY"
                                    graphObject = objWaveFormData.OxygenTable
                            End Select
                        End If
                    Case CStr(NodeType.RecordingtWaveFormNode)
                        ' Same key-to-waveform mapping as the snapshot case, but read from the
                        ' recording collection.
                        Dim objWaveFormData As BEWaveformData = recordingCollection(selNode.Parent.Name)
                        If Not (objWaveFormData Is Nothing) Then
                            spitKey = treeNode.SelectedNode.Name.Split(";"c)
                            Select Case spitKey(1)
                                Case "FLOW"
                                    graphObject = objWaveFormData.FlowTable
                                Case "AIRPRESS"
                                    graphObject = objWaveFormData.AirwayPressure
                                Case "HIGHPRESS"
                                    graphObject = objWaveFormData.HighPressure
                                Case "LOWPRESS"
                                    graphObject = objWaveFormData.LowPressure
                                Case "VOL"
                                    graphObject = objWaveFormData.VolumeTable
                                Case "OXY"
                                    graphObject = objWaveFormData.OxygenTable
                            End Select
                        End If
                End Select
                selNode = Nothing
            End If

            If Not (graphObject Is Nothing) Then
                ' The current StackValueDisplay and TestElementId values are sent together with
                ' the graph.
                resultViewObject.ResultForm.ShowWindow(graphObject, Me.StackValueDisplay, Me.TestElementId)
            End If
        Catch objException As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", objException.StackTrace)
            Throw
        Catch objException As Exception
            LogError("Exception when loading the user control.", objException.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This method gets the graph control and attach it to the result form.
    ''' </summary>
    ''' <remarks></remarks>
    Public Function AttachGraphControl() As Control
        ' Hands the result form's graph control to the caller to host; no presenter state is read
        ' or changed.
        Return resultViewObject.ResultForm.GraphControl
    End Function
#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Logs any type of error into the log file
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LogError(ByVal text As String, ByVal exception As String)
        Dim stringBuilder As StringBuilder
        Try
            stringBuilder = New StringBuilder()
            ' The entry has three lines: the message, a timestamp, and then the stack trace.
            stringBuilder.AppendLine(text)
            ' CurrentCulture makes the timestamp format follow the user's regional settings.
            stringBuilder.AppendLine(Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture))
            stringBuilder.AppendLine(exception)
            ' Logged as an exception type, with this presenter as the source.
            LogClass.LogMessages(Me, stringBuilder.ToString(), EnumMessageType.exception)
        Catch exObject As System.Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & exObject.StackTrace)
            ' If logging itself fails, the failure goes to Trace and is rethrown, so inside a
            ' caller's catch block it takes the place of the exception that was being logged.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Translate the text in current language.
    ''' </summary>
    ''' <param name="text"></param>
    ''' <remarks></remarks>
    Private Function Translate(ByVal text As String) As String
        Try
            If Not (commonObject Is Nothing) Then
                ' The text is a resource reference such as "20831::Trends", looked up in the
                ' "VTPlus" section.
                Return commonObject.LanguageSet.Translate("VTPlus", text)
            End If
            ' Nothing is returned only when the language object is missing.
            Return Nothing
        Catch exObject As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", exObject.StackTrace)
            Throw
        Catch exObject As Exception
            LogError("Exception when loading the user control.", exObject.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Check if all children are checked.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function AllChildrenChecked(ByRef nodParent As TreeNode) As Boolean
        Try
            ' Starts at True and only ever changes to False, so a node with no children counts as
            ' all checked; a trend with zero parameters is therefore shown checked. Example:
            ' children True, False, True give False.
            AllChildrenChecked = True

            For childCounter As Integer = 0 To nodParent.Nodes.Count - 1
                ' There is no early exit, so every child is visited even after an unchecked one
                ' has been found.
                If nodParent.Nodes(childCounter).Checked = False Then AllChildrenChecked = False
            Next
            Return AllChildrenChecked
        Catch exObject As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", exObject.StackTrace)
            Throw
        Catch exObject As Exception
            LogError("Exception when loading the user control.", exObject.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Check all child.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CheckAllChildren(ByVal nodParent As TreeNode)
        Try
            ' Copies the parent's current state to its direct children only; under a root this
            ' covers group nodes, and under a group it covers the leaves.
            For childCounter As Integer = 0 To nodParent.Nodes.Count - 1
                nodParent.Nodes(childCounter).Checked = nodParent.Checked
            Next
        Catch exObject As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", exObject.StackTrace)
            Throw
        Catch exObject As Exception
            LogError("Exception when loading the user control.", exObject.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Update PrintOnReport value.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdatePrintOnReport(ByVal nodParentNode As TreeNode)
        Dim spitKey() As String
        Dim selNode As TreeNode
        Dim objWaveFormData As BEWaveformData = Nothing
        Dim objRecordingData As BEWaveformData = Nothing
        Dim objTrendData As BETrendData = Nothing
        Dim objParameterData As BETrendParameter
        Try

            ' Update the choice list.
            Select Case nodParentNode.Tag
                Case CStr(NodeType.TrendNode)
                    ' The data object is fetched once by the node's Name; for a root or any other
                    ' tag all three variables stay Nothing, and the loop changes nothing.
                    objTrendData = trendCollection(nodParentNode.Name)
                Case CStr(NodeType.SnapShotNode)
                    objWaveFormData = snapShotCollection(nodParentNode.Name)
                Case CStr(NodeType.RecordNode)
                    objRecordingData = recordingCollection(nodParentNode.Name)
            End Select
            ' Update multiple items including root node.
            For childCounter As Integer = 0 To nodParentNode.Nodes.Count - 1
                ' Each leaf's checkbox becomes the PrintOnReport value of the item it stands for.
                selNode = nodParentNode.Nodes(childCounter)

                ' Display item for selected nodes
                Select Case nodParentNode.Tag
                    Case CStr(NodeType.TrendNode)
                        If Not (objTrendData Is Nothing) Then
                            ' Trend parameters are matched by position, not by name: child index 2
                            ' maps to Parameter(3). This holds only while AddTrend adds exactly
                            ' one child per parameter in the order 1 to ItemCount.
                            objParameterData = objTrendData.Parameter(childCounter + 1)
                            objParameterData.PrintOnReport = selNode.Checked
                        End If
                    Case CStr(NodeType.SnapShotNode)
                        If Not (objWaveFormData Is Nothing) Then
                            ' Waveform leaves are matched by the key after ';', so their order
                            ' under the node does not matter.
                            spitKey = selNode.Name.Split(";"c)
                            Select Case spitKey(1)
                                Case "FLOW"
                                    objWaveFormData.FlowTable.PrintOnReport = selNode.Checked
                                Case "AIRPRESS"
                                    objWaveFormData.AirwayPressure.PrintOnReport = selNode.Checked
                                Case "HIGHPRESS"
                                    objWaveFormData.HighPressure.PrintOnReport = selNode.Checked
                                Case "LOWPRESS"
                                    objWaveFormData.LowPressure.PrintOnReport = selNode.Checked
                                Case "VOL"
                                    objWaveFormData.VolumeTable.PrintOnReport = selNode.Checked
                                Case "OXY"
                                    objWaveFormData.OxygenTable.PrintOnReport = selNode.Checked

                            End Select
                        End If
                    Case CStr(NodeType.RecordNode)
                        If Not (objRecordingData Is Nothing) Then
                            spitKey = selNode.Name.Split(";"c)
                            ' Same mapping as for snapshots, applied to the recording's waveform
                            ' objects.
                            Select Case spitKey(1)
                                Case "FLOW"
                                    objRecordingData.FlowTable.PrintOnReport = selNode.Checked
                                Case "AIRPRESS"
                                    objRecordingData.AirwayPressure.PrintOnReport = selNode.Checked
                                Case "HIGHPRESS"
                                    objRecordingData.HighPressure.PrintOnReport = selNode.Checked
                                Case "LOWPRESS"
                                    objRecordingData.LowPressure.PrintOnReport = selNode.Checked
                                Case "VOL"
                                    objRecordingData.VolumeTable.PrintOnReport = selNode.Checked
                                Case "OXY"
                                    objRecordingData.OxygenTable.PrintOnReport = selNode.Checked

                            End Select
                        End If
                End Select

            Next
        Catch exObject As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", exObject.StackTrace)
            Throw
        Catch exObject As Exception
            LogError("Exception when loading the user control.", exObject.StackTrace)
            Throw
        End Try
    End Sub

    ''''<summary>
    '' Add trends and Parameter into the tree.
    ''''</summary>
    ''''<param></param>
    ''''<remarks></remarks>
    Private Sub AddTrend(ByVal trendData As BETrendData, ByVal parentNodeKey As String)
        Dim node As TreeNode
        Dim paramNode As TreeNode
        Dim trendKey As String
        Dim objParameterData As BETrendParameter
        ' The parent is found by Find across the whole tree, and the first match is used; if no
        ' node has that Name, indexing with (0) throws, and the error is logged and rethrown. Node
        ' Names therefore need to be unique across trends, snapshots and recordings.
        Try
            ' Get trend key.
            trendKey = trendData.Key

            ' Add trends
            paramNode = treeNode.Nodes.Find(parentNodeKey, True)(0).Nodes.Add(trendKey, trendData.Title)
            paramNode.Expand()
            ' Tagged as a group node so that NodeChecked and UpdatePrintOnReport treat it as a
            ' trend.
            paramNode.Tag = CStr(NodeType.TrendNode)

            ' Add trend parameters
            For tParamCounter As Integer = 1 To trendData.ItemCount
                ' Parameters are read in order from 1, which sets up the position match that
                ' UpdatePrintOnReport relies on.
                objParameterData = trendData.Parameter(tParamCounter)
                ' The trend node is found again by Name, and the leaf is named
                ' trendKey;parameterKey so that the parameter key can be split back out later; the
                ' parameter title goes through Translate.
                node = treeNode.Nodes.Find(paramNode.Name, True)(0).Nodes.Add(trendKey & ";" & objParameterData.Key, Translate(objParameterData.Title(True)))
                ' The initial checkbox state mirrors the stored PrintOnReport flag.
                node.Checked = objParameterData.PrintOnReport
                node.Tag = CStr(NodeType.ParameterNode)
            Next

            'Set the appropriate checked value
            paramNode.Checked = AllChildrenChecked(paramNode)
        Catch objException As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", objException.StackTrace)
            Throw
        Catch objException As Exception
            LogError("Exception when loading the control.", objException.StackTrace)
            Throw
        End Try
    End Sub

    ''''<summary>
    '' Add Snapshots and Waveforms into the tree.
    ''''</summary>
    ''''<param></param>
    ''''<remarks></remarks>
    Private Sub AddSnapshot(ByVal cwd As BEWaveformData, ByRef nodParent As TreeNode)
        Dim node As TreeNode
        Dim nodSnapshot As TreeNode
        Dim wfKey As String
        ' The snapshot title is shown as given, while its waveform titles are translated;
        ' AddRecord translates both.
        Try
            ' Add snapshots
            nodSnapshot = treeNode.Nodes.Find(nodParent.Name, True)(0).Nodes.Add(cwd.Key, cwd.Title)

            With nodSnapshot
                .Expand()
                .Tag = CStr(NodeType.SnapShotNode)
            End With

            ' Add standard waveforms
            With cwd
                ' A waveform is listed only if its Key is set, and the leaves always appear in
                ' this order: flow, airway pressure, volume, low pressure, high pressure, oxygen.
                If Not (.FlowTable.Key Is Nothing) Then
                    ' For example, snapshot key S1 with flow key FLOW gives the leaf Name
                    ' "S1;FLOW", which NodeDoubleClick and UpdatePrintOnReport split back apart.
                    wfKey = cwd.Key & ";" & .FlowTable.Key
                    ' The snapshot node is found again by cwd.Key across the whole tree, so that
                    ' key must not match the Name of any node that comes before it.
                    node = treeNode.Nodes.Find(cwd.Key, True)(0).Nodes.Add(wfKey, Translate(.FlowTable.Title))
                    node.Tag = CStr(NodeType.SnapShotWaveFormNode)
                    node.Checked = .FlowTable.PrintOnReport
                End If
                If Not (.AirwayPressure.Key Is Nothing) Then
                    wfKey = cwd.Key & ";" & .AirwayPressure.Key
                    node = treeNode.Nodes.Find(cwd.Key, True)(0).Nodes.Add(wfKey, Translate(.AirwayPressure.Title))
                    node.Tag = CStr(NodeType.SnapShotWaveFormNode)
                    node.Checked = .AirwayPressure.PrintOnReport

                End If
                If Not (.VolumeTable.Key Is Nothing) Then
                    wfKey = cwd.Key & ";" & .VolumeTable.Key
                    node = treeNode.Nodes.Find(cwd.Key, True)(0).Nodes.Add(wfKey, Translate(.VolumeTable.Title))
                    node.Tag = CStr(NodeType.SnapShotWaveFormNode)
                    node.Checked = .VolumeTable.PrintOnReport
                End If
                If Not (.LowPressure.Key Is Nothing) Then
                    wfKey = cwd.Key & ";" & .LowPressure.Key
                    node = treeNode.Nodes.Find(cwd.Key, True)(0).Nodes.Add(wfKey, Translate(.LowPressure.Title))
                    node.Tag = CStr(NodeType.SnapShotWaveFormNode)
                    node.Checked = .LowPressure.PrintOnReport
                End If
                If Not (.HighPressure.Key Is Nothing) Then
                    wfKey = cwd.Key & ";" & .HighPressure.Key
                    node = treeNode.Nodes.Find(cwd.Key, True)(0).Nodes.Add(wfKey, Translate(.HighPressure.Title))
                    node.Tag = CStr(NodeType.SnapShotWaveFormNode)
                    node.Checked = .HighPressure.PrintOnReport
                End If

                If Not (.OxygenTable.Key Is Nothing) Then
                    wfKey = cwd.Key & ";" & .OxygenTable.Key
                    node = treeNode.Nodes.Find(cwd.Key, True)(0).Nodes.Add(wfKey, Translate(.OxygenTable.Title))
                    node.Tag = CStr(NodeType.SnapShotWaveFormNode)
                    node.Checked = .OxygenTable.PrintOnReport
                End If
            End With

            'Set the appropriate checked value
            nodSnapshot.Checked = AllChildrenChecked(nodSnapshot)

        Catch objException As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", objException.StackTrace)
            Throw
        Catch objException As Exception
            LogError("Exception when loading the control.", objException.StackTrace)
            Throw
        End Try
    End Sub


    ''''<summary>
    '' Add Recordings and Waveforms into the tree.
    ''''</summary>
    ''''<param></param>
    ''''<remarks></remarks>
    Private Sub AddRecord(ByVal cwd As BEWaveformData, ByRef nodParent As TreeNode)
        Dim node As TreeNode
        Dim nodRecord As TreeNode
        Dim wfKey As String
        ' Works like AddSnapshot, but tags its nodes as RecordNode and RecordingtWaveFormNode,
        ' which send later lookups to the recording collection.
        Try
            ' Add recordings
            nodRecord = treeNode.Nodes.Find(nodParent.Name, True)(0).Nodes.Add(cwd.Key, Translate(cwd.Title))

            With nodRecord
                .Expand()
                .Tag = CStr(NodeType.RecordNode)
            End With

            ' Add standard waveforms
            With cwd
                ' As with snapshots, only waveforms whose Key is set become leaves, in the same
                ' fixed order.
                If Not (.FlowTable.Key Is Nothing) Then
                    wfKey = cwd.Key & ";" & .FlowTable.Key
                    ' The record node is found again by cwd.Key, so a snapshot with the same key
                    ' earlier in the tree would receive these leaves instead.
                    node = treeNode.Nodes.Find(cwd.Key, True)(0).Nodes.Add(wfKey, Translate(.FlowTable.Title))
                    node.Tag = CStr(NodeType.RecordingtWaveFormNode)
                    node.Checked = .FlowTable.PrintOnReport
                End If
                If Not (.AirwayPressure.Key Is Nothing) Then
                    wfKey = cwd.Key & ";" & .AirwayPressure.Key
                    node = treeNode.Nodes.Find(cwd.Key, True)(0).Nodes.Add(wfKey, Translate(.AirwayPressure.Title))
                    node.Tag = CStr(NodeType.RecordingtWaveFormNode)
                    node.Checked = .AirwayPressure.PrintOnReport

                End If
                If Not (.VolumeTable.Key Is Nothing) Then
                    wfKey = cwd.Key & ";" & .VolumeTable.Key
                    node = treeNode.Nodes.Find(cwd.Key, True)(0).Nodes.Add(wfKey, Translate(.VolumeTable.Title))
                    node.Tag = CStr(NodeType.RecordingtWaveFormNode)
                    node.Checked = .VolumeTable.PrintOnReport
                End If
                If Not (.LowPressure.Key Is Nothing) Then
                    wfKey = cwd.Key & ";" & .LowPressure.Key
                    node = treeNode.Nodes.Find(cwd.Key, True)(0).Nodes.Add(wfKey, Translate(.LowPressure.Title))
                    node.Tag = CStr(NodeType.RecordingtWaveFormNode)

                    node.Checked = .LowPressure.PrintOnReport
                End If
                If Not (.HighPressure.Key Is Nothing) Then
                    wfKey = cwd.Key & ";" & .HighPressure.Key
                    node = treeNode.Nodes.Find(cwd.Key, True)(0).Nodes.Add(wfKey, Translate(.HighPressure.Title))
                    node.Tag = CStr(NodeType.RecordingtWaveFormNode)
                    node.Checked = .HighPressure.PrintOnReport
                End If
                If Not (.OxygenTable.Key Is Nothing) Then
                    wfKey = cwd.Key & ";" & .OxygenTable.Key
                    node = treeNode.Nodes.Find(cwd.Key, True)(0).Nodes.Add(wfKey, Translate(.OxygenTable.Title))
                    node.Tag = CStr(NodeType.RecordingtWaveFormNode)
                    node.Checked = .OxygenTable.PrintOnReport
                End If
            End With

            'Set the appropriate checked value
            nodRecord.Checked = AllChildrenChecked(nodRecord)

        Catch objException As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", objException.StackTrace)
            Throw
        Catch objException As Exception
            LogError("Exception when loading the control.", objException.StackTrace)
            Throw
        End Try
    End Sub
#End Region

End Class

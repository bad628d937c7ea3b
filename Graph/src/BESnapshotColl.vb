' Holds the snapshots taken of waveforms, each keyed by its BEWaveformData Key, and carries them
' to and from a "Snapshots" XML element and a printed report. Add files each item and raises one
' of two counters, manual or automatic, chosen by its flag. Before Remove deletes an item, it
' copies that item's title into the shared CurrentDeletedTitle. Load rebuilds the set from
' "Snapshot" children through Add. Save and PrintReport walk the items in insertion order and let
' each waveform write or print itself. Failures in Add, Remove, Save and Load are logged with a
' timestamp and rethrown.
Imports System.Globalization
Imports ansurCore

''' <summary>
''' Summary description for BESnapshotColl.
''' </summary>
Public Class BESnapshotColl
    Const KeyPrefix As String = "S" ' S1, S2, S3, S4 etc.
    ''' <summary>
    ''' VB Collection: positions are 1-based and keys must be unique. Clear and Load swap in a new
    ''' instance instead of emptying this one.
    ''' </summary>
    Public snapShots As Collection
    ''' <summary>
    ''' Counts successful Add calls. Remove and Clear never lower it.
    ''' </summary>
    Private keyIndex As Integer ' used to track the number of keys in the collection
    Private isTruncatedPreviousValue As Boolean

    ''' <summary>
    ''' Last item passed to Add. Remove and Clear keep it, so LastItem can return an item already
    ''' removed.
    ''' </summary>
    Private WaveformLastItem As BEWaveformData

    ''' <summary>
    ''' Initialized for each instance right after MyBase.New, before the constructor body creates
    ''' the collection.
    ''' </summary>
    Private gtranslateobj As ansurCore.GTranslate = New ansurCore.GTranslateClass

    ''' <summary>
    ''' Running totals of additions, split by the isAutoTrue flag of Add. Remove, Clear and Load
    ''' never lower either one, and both can be overwritten from outside through their properties.
    ''' </summary>
    Private autoSnapshotCount As Int64
    Private snapshotCount As Int64

    ''' <summary>
    ''' Shared by all instances. It holds the title of the last item removed by any BESnapshotColl
    ''' and keeps it until the next Remove of a present key.
    ''' </summary>
    Public Shared CurrentDeletedTitle As String = Nothing

#Region "Properties"
    Public Property SnapCount() As Int64
        Get
            Return snapshotCount
        End Get
        Set(ByVal Value As Int64)
            snapshotCount = Value
        End Set
    End Property

    Public Property AutoSnapCount() As Int64
        Get
            Return autoSnapshotCount
        End Get
        Set(ByVal Value As Int64)
            autoSnapshotCount = Value
        End Set
    End Property

    ''' <summary>
    ''' Reflects the items currently held, unlike SnapCount and AutoSnapCount, which count every
    ''' Add.
    ''' </summary>
    Public ReadOnly Property Count() As Int64
        Get
            Return snapShots.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal sKey As String) As BEWaveformData
        Get
            Return CType(snapShots.Item(sKey), BEWaveformData)
        End Get
    End Property

    Public ReadOnly Property LastItem() As BEWaveformData
        Get
            Return WaveformLastItem
        End Get
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Example: starting from zero, Add(a), Add(b, True), Remove(a.Key) leaves Count 1, SnapCount 1
    ''' and AutoSnapCount 1.
    ''' </summary>
    Public Sub Add(ByVal cwdIn As BEWaveformData, Optional ByVal isAutoTrue As Boolean = False)
        Try
            ' A duplicate key throws here, before either counter or LastItem changes.
            snapShots.Add(cwdIn, cwdIn.Key, Nothing, Nothing)

            If isAutoTrue Then
                AutoSnapCount = autoSnapshotCount + 1
            Else
                SnapCount = snapshotCount + 1
            End If

            keyIndex = keyIndex + 1
            WaveformLastItem = cwdIn
        Catch gexp As Common.GasFlowAnalyzerException
            LogError("Exception while adding in BESnapshotColl", gexp.StackTrace)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception while adding in BESnapshotColl", comExp.StackTrace)
            Throw
        Catch exc As Exception
            LogError("Exception while adding in BESnapshotColl", exc.StackTrace)
            Throw
        End Try
    End Sub 'Add

    Public Sub Remove(ByVal sKey As String)
        Try
            Dim i As Integer
            ' A missing key is ignored silently, and CurrentDeletedTitle keeps its previous value.
            If snapShots.Contains(sKey) Then

                ' Scans every position to find the item whose own Key matches, because the
                ' Collection cannot hand back the key an item was stored under.
                For i = 1 To snapShots.Count
                    If CType(snapShots.Item(i), BEWaveformData).Key = sKey Then
                        CurrentDeletedTitle = CType(snapShots.Item(i), BEWaveformData).Title
                    End If

                Next i

                ' The title is captured before removal, so CurrentDeletedTitle already names this
                ' item when the Collection drops it.
                snapShots.Remove(sKey)
            End If
        Catch gexp As Common.GasFlowAnalyzerException
            LogError("Exception while removing in BESnapshotColl", gexp.StackTrace)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception while removing in BESnapshotColl", comExp.StackTrace)
            Throw
        Catch exc As Exception
            LogError("Exception while removing in BESnapshotColl", exc.StackTrace)
            Throw
        End Try
    End Sub 'Remove

    Public Sub Clear()
        snapShots = New Collection()
    End Sub 'Clear

    Public Function NewEnum() As System.Collections.IEnumerator
        Return snapShots.GetEnumerator
    End Function

    'The snapshot notice will now not be saved into XML file.
    Public Function Save(ByVal ixdOwner As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim ixeParent, ixeWave As AnsurTypeLib.IXmlElement
        Try
            ' An empty set yields Nothing rather than an empty element, so callers must test the
            ' result before appending it.
            If (snapShots.Count = 0) Then
                Return Nothing
            End If

            'Creating the parent xml node Snapshots
            ixeParent = ixdOwner.createElement("Snapshots")
            If (ixeParent Is Nothing) Then
                Throw New Common.GasFlowAnalyzerException("Invalid XML tag present.")
            End If

            'Iterate through the snapshot collection
            For Each bewfEach As BEWaveformData In snapShots
                ' A Nothing result from a waveform leaves that snapshot out of the XML without
                ' error.
                ixeWave = bewfEach.Save(ixdOwner, "Snapshots")
                If Not (ixeWave Is Nothing) Then
                    ixeParent.appendChild(ixeWave)
                End If
            Next

            Return (ixeParent)
        Catch gexp As Common.GasFlowAnalyzerException
            LogError("Exception when saving the template.", gexp.StackTrace)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", comExp.StackTrace)
            Throw
        Catch exc As Exception
            LogError("Exception when saving the template.", exc.StackTrace)
            Throw
        End Try
    End Function 'Save



    Public Sub Load(ByVal ixeIn As AnsurTypeLib.IXmlElement, ByVal ccvConfig As Object)
        Try
            Dim ixeBaseID As AnsurTypeLib.IXmlElement
            Dim ixnlBaseList As AnsurTypeLib.IXmlNodeList
            Dim wfIn As BEWaveformData

            ' Any other tag leaves the contents as they were. A matching tag discards them before
            ' any child is read.
            If (ixeIn.tagName = "Snapshots") Then
                snapShots = New Collection()
                ixnlBaseList = ixeIn.childNodes
                Dim nodeIndex As Integer
                ' For All children of head do
                For nodeIndex = 0 To ixnlBaseList.length - 1
                    ' Get a base ID.
                    ixeBaseID = ixnlBaseList.item(nodeIndex)

                    ' Children tagged anything other than "Snapshot" are skipped.
                    Select Case (ixeBaseID.tagName)
                        'If it the snapshot node then
                    Case "Snapshot"
                        wfIn = New BEWaveformData
                        wfIn.Initialize(ixeBaseID.getAttribute("Key"), ccvConfig, Nothing)
                        wfIn.Load(ixeBaseID)
                        ' Uses the default isAutoTrue of False, so every loaded snapshot counts
                        ' toward SnapCount, on top of any totals already held.
                        Add(wfIn)
                    End Select
                Next
            End If
        Catch gexp As Common.GasFlowAnalyzerException
            LogError("Exception when loading XML file.", gexp.StackTrace)
            Throw
        Catch comExp As System.Runtime.InteropServices.COMException
            LogError("Exception when loading XML file.", comExp.StackTrace)
            Throw
        Catch exc As Exception
            LogError("Exception when loading XML file.", exc.StackTrace)
            Throw
        End Try
    End Sub 'Load


    '********** Code added to print the snapshots in the report *************
    Public Sub PrintReport(ByVal iarReport As AnsurTypeLib.IAnsurReport)

        'Print snapshots
        If snapShots.Count <> 0 Then

            Dim bprints As New BESnapshotPrinter()

            ' Implicit conversion: a report that does not implement IAnsurReport2 fails here with
            ' InvalidCastException.
            Dim artbx_snaps As AnsurTypeLib.IAnsurReport2 = iarReport
            With artbx_snaps
                ' The heading is placed at the report's current position before the snapshots
                ' print.
                artbx_snaps.TextBox("20826::Snapshots", artbx_snaps.CurrentX, artbx_snaps.CurrentY, 100, 100, True)
            End With

            For Each objsnapInfo As BEWaveformData In snapShots
                objsnapInfo.PrintSnapshot(bprints, iarReport)
            Next

            bprints = Nothing

        End If
    End Sub

    '******************************************************************

    ' We are using a empty contructor, hence we are instantiating
    ' a class of type Gtranslate here.
    Public Sub New()
        MyBase.New()
        snapShots = New Collection()
        ' Int64 fields already start at zero, so these assignments only make the starting counts
        ' explicit.
        SnapCount = 0 'SnapCount property increments with every addition of the snapshot obj
        AutoSnapCount = 0
    End Sub

    ''' <summary>
    ''' Appends the local time directly after text, then the stack trace. A logging failure is
    ''' traced and rethrown, replacing the exception the caller was reporting.
    ''' </summary>
    Public Sub LogError(ByVal text As String, ByVal exception As String)
        Try
            Common.LogClass.LogMessages(Me, text & System.DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exception, Common.EnumMessageType.Error)
        Catch exp As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & exp.StackTrace)
            Throw
        End Try
    End Sub

#End Region


End Class

' Keeps an ordered, key-addressed set of recorded waveforms and moves them to and from a
' "Recordings" XML element and a printed report. Add stores each BEWaveformData under its own Key
' and remembers it as LastItem. Load rebuilds the set from "Record" children through that same
' Add, and Save writes every item back through each waveform's own Save. PrintReport writes one
' heading and then has each waveform print itself with one shared BESnapshotPrinter. Save and Load
' log any exception with a timestamp through LogError and then rethrow it.
Imports System.Globalization
Imports ansurCore

''' <summary>
''' Summary description for BERecordOptionData.
''' </summary>
Public Class BERecordOptionData
    Const KeyPrefix As String = "R"
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection: positions start at 1 and string keys must be unique. Clear
    ''' and Load swap in a new instance rather than emptying this one.
    ''' </summary>
    Public RecordOption As Collection
    ''' <summary>
    ''' Counts successful Add calls only. Remove and Clear leave it unchanged, so it can exceed
    ''' Count.
    ''' </summary>
    Private keyIndex As Long ' used to track the number of keys in the collection
    ''' <summary>
    ''' Cleared by StopRecord and read back through IsActive.
    ''' </summary>
    Private isRecordFlag As Boolean
    Public Shared isRecordstopped As Boolean


    ''' <summary>
    ''' Last waveform passed to Add. Remove and Clear do not reset it, so LastItem may return an
    ''' item that is no longer in the collection.
    ''' </summary>
    Private WaveformLastItem As BEWaveformData

#Region "Properties"
    Public ReadOnly Property Count() As Long
        Get
            Return RecordOption.Count
        End Get
    End Property

    'Returns the recording status
    Public ReadOnly Property IsActive() As Boolean
        Get
            Return isRecordFlag
        End Get
    End Property
#End Region

#Region "Methods"

    ''' <summary>
    ''' Looks up by key. A key that is not present makes the Collection throw instead of returning
    ''' Nothing.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal sKey As String) As BEWaveformData
        Get
            Return CType(RecordOption.Item(sKey), BEWaveformData)
        End Get
    End Property

    Public ReadOnly Property LastItem() As BEWaveformData
        Get
            Return WaveformLastItem
        End Get
    End Property

    Public Sub Add(ByVal cwdIn As BEWaveformData)
        ' The key comes from the waveform itself. A second waveform with an existing key throws
        ' ArgumentException here, and keyIndex and LastItem stay untouched because they are
        ' updated only after this line succeeds.
        RecordOption.Add(cwdIn, cwdIn.Key, Nothing, Nothing)
        keyIndex = keyIndex + 1
        WaveformLastItem = cwdIn
    End Sub 'Add

    Public Sub Remove(ByVal sKey As String)
        ' Throws when sKey is not present, because no Contains check is made first.
        RecordOption.Remove(sKey)
    End Sub 'Remove

    Public Sub StopRecord()
        isRecordFlag = False
    End Sub

    Public Sub Clear()
        RecordOption = New Collection()
    End Sub 'Clear

    Public Function NewEnum() As System.Collections.IEnumerator
        Return RecordOption.GetEnumerator
    End Function

    Public Function Save(ByVal ixdOwner As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim ixeParent, ixeWave As AnsurTypeLib.IXmlElement
        Try
            ' An empty set yields Nothing rather than an empty element, so callers must test the
            ' result before appending it.
            If (RecordOption.Count = 0) Then
                Return Nothing
            End If

            'Creating the parent xml node Recordings
            ixeParent = ixdOwner.createElement("Recordings")
            If (ixeParent Is Nothing) Then
                Throw New Common.GasFlowAnalyzerException("Invalid XML tag present.")
            End If

            'Iterate through the recording collection
            For Each bewfEach As BEWaveformData In RecordOption
                ' Each waveform builds its own element. A Nothing result drops that item from the
                ' output without raising an error.
                ixeWave = bewfEach.Save(ixdOwner, "Recordings")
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

            ' Any other tag leaves the current contents as they were. A matching tag discards them
            ' before any child is read.
            If (ixeIn.tagName = "Recordings") Then
                RecordOption = New Collection()
                ixnlBaseList = ixeIn.childNodes
                Dim nodeIndex As Integer
                ' For All children of head do
                For nodeIndex = 0 To CInt(ixnlBaseList.length - 1)
                    ' Get a base ID.
                    ixeBaseID = CType(ixnlBaseList.item(nodeIndex), AnsurTypeLib.IXmlElement)

                    ' Children tagged anything other than "Record" are skipped.
                    Select Case (ixeBaseID.tagName)
                    'If it the record node then
                        Case "Record"
                        wfIn = New BEWaveformData
                        ' The waveform is keyed from the XML Key attribute before its data is
                        ' loaded, and Add then files it under that key. Duplicate Key attributes
                        ' in the file therefore raise on Add and leave the collection partly
                        ' rebuilt.
                        wfIn.Initialize(ixeBaseID.getAttribute("Key"), ccvConfig, Nothing)
                        wfIn.Load(ixeBaseID)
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

    '********** Code added to print the recordings in the report *************
    Public Sub PrintReport(ByVal iarReport As AnsurTypeLib.IAnsurReport)

        'Print recordings
        If RecordOption.Count <> 0 Then

            Dim bprints As New BESnapshotPrinter()

            ' Implicit conversion: a report object that does not implement IAnsurReport2 fails
            ' here with InvalidCastException.
            Dim artbx_snaps As AnsurTypeLib.IAnsurReport2 = iarReport
            With artbx_snaps
                ' The heading goes at the report's current position before any waveform prints.
                artbx_snaps.TextBox("20826::Snapshots", artbx_snaps.CurrentX, artbx_snaps.CurrentY, 100, 100, True)
            End With

            For Each objsnapInfo As BEWaveformData In RecordOption
                objsnapInfo.PrintSnapshot(bprints, iarReport)
            Next

            bprints = Nothing

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Starts with an empty Collection so Count, Save and PrintReport work before any Add or Load.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        RecordOption = New Collection()

    End Sub

    ''' <summary>
    ''' Appends the current local time directly after text and then the stack trace. If logging
    ''' itself fails, that exception is traced and rethrown, replacing the exception the caller was
    ''' reporting.
    ''' </summary>
    Public Sub LogError(ByVal text As String, ByVal exception As String)
        Try
            Common.LogClass.LogMessages(Me, text & System.DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & exception, Common.EnumMessageType.Error)
        Catch exp As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & exp.StackTrace)
            Throw
        End Try
    End Sub

End Class

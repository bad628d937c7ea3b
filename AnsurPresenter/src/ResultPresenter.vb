' Holds the state of one test-result presenter and builds the header and format string pairs for
' the printed result report's tables. Each private Create... builder reads a page width from the
' supplied IAnsurReport and derives a column width from it. It fills the ByRef header with a
' translated label plus a stored value or "NA", and fills the ByRef format with column entries
' framed by a 560 entry on each side. TestId, StartTime, DurationValue and the procedure times are
' read by these builders, so they must be set before a report is printed. Every builder logs any
' exception through LogError and then rethrows it.
Option Strict Off
Option Explicit On
Imports System
Imports AnsurTypeLib
Imports Graph
Imports PlugInView
Imports DeviceAccess
Imports PlugInBO
Imports Common
Imports System.ComponentModel

Partial Public Class ResultPresenter
    Inherits AnsurWrapper.ResultData

#Region "Declaration"
    ' Test data matrix collection object
    Private parameterCalculationSet As BECalculationSet
    Private ccsCurrentTrendValues As BECalculationSet
    'Testelement
    Private breathRateChanged As Boolean
    'Trends
    Private trendData As BETrendCollection
    Private measurementCountValue As Integer
    Dim instrumentId As Integer
    Dim serviceRecordObject As IServiceRecord

    Private resultStatus As EResultStatus
    'SnapShot
    Private waveformDataObj As BEWaveformData
    Private waveformSnapshotDataObj As BEWaveformData
    Private SnapshotDataAfter1Min As BEWaveformData
    Private waveformRecordDataObj As BEWaveformData
    Public snapShotsObj As BESnapshotColl
    Public snapShotsObj1 As BESnapshotColl
    Public snapshotObjtemp As BESnapshotColl
    Private RecordOptionObj As BERecordOptionData

    ' Device configuration object
    Private configurationData As ConfigPresenter
    ' Flowlimit object
    Public limitDataObj As LimitPresenter
    Private commentValue As String
    Private commentValue1 As String
    Private resultViewObj As ResultView
    Private parameterCollection As Collection
    Private mersStatus As EResultStatus
    Private currentVolume As Single
    Private flowThreshold As Single
    Private pressureThreshold As Single
    Private testElementId As Integer
    Private Const prefixKeySnapshot As String = "S"
    Private Const prefixKeyRecord As String = "R"
    Private Const prefixKeyWaveform As String = "W"
    ''' <summary>
    ''' These counters start at zero for each new presenter instance.
    ''' </summary>
    Private snapSHCounter As Int64 = 0
    Private snapSHCounter1 As Int64 = 0
    Private recordOptionSHCounter As Int64 = 0
    Private WaveFormCounter As Int64 = 0
    Private previousStop As Integer = 0
    Private iSecondsElapsed As Integer
    Public ParamsList As BEParameterList
    Private parameterData As System.Collections.Generic.List(Of PlugInDTO.TestGuideResults)
    Private measurementObject As BEMeasurement
    Private iresultRecord As GraphParameters
    ' Fullscreen object
    Public FullScreenViewMenuViewObj As New FullScreenViewMenuView
    Public RecordStorageParameterObj As New RecordStorageParameters
    Private BEGraphdataValues As New BEGraphData()
    Private skey As String
    Private testStartTime As String
    Private procedureStartTime As String
    Private procedureEndTime As String
    Private gasType As String
    Private duration As String
    Private stackeDisplayed As Boolean
    'for Ventilator parameter show isolated display for other parameters except ventilator parameter
    Private isSnapshot As Boolean
    Private iResultDataForSanpshot As GraphParameters
    Private count As Integer
    Private mid As Integer
    Private snapshotDataCount As Integer
    Private isSnapShotStartedFor1Min As Boolean
    ''' <summary>
    ''' WithEvents lets methods handle this worker's events through Handles clauses; the handlers
    ''' follow whatever instance is assigned to the field.
    ''' </summary>
    WithEvents backgroundWorker1 As System.ComponentModel.BackgroundWorker
    Private isSnapShotExistsValue As Boolean
    Private isRecordOptionExistsValue As Boolean
    Dim commonclassobject As New PlugInConstants()
    Private _SelectedNodeName As System.Windows.Forms.TreeNode
    Private bCommentVisible As Boolean = True
    ''' <summary>
    ''' Captured once from DeviceConfiguration.bVT305 when the presenter is created, so a later
    ''' change to that setting is not seen by an existing presenter.
    ''' </summary>
    Private bIsVT305 As Boolean = DeviceConfiguration.bVT305
    Private i As Integer
    Private Started As Boolean = False
    Private recordKeyCounter As Integer

    ''' <summary>
    ''' Joins the caller's message and the exception text with no separator, then hands the result
    ''' to LogClass with the given message type (FYI unless stated). The builders pass a stack trace
    ''' as the second argument, so the logged line is the message directly followed by the trace.
    ''' </summary>
    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messagetype As EnumMessageType = EnumMessageType.FYI)
        Try
            Dim stExceptionStackTrace As New System.Text.StringBuilder
            stExceptionStackTrace.Append(text)
            stExceptionStackTrace.Append(exception)
            LogClass.LogMessages(Me, stExceptionStackTrace.ToString(), messagetype)
        Catch ex As System.Exception
            ' If logging itself fails, the failure goes to the diagnostics trace and is then
            ' rethrown, so a broken log sink reaches the caller instead of being swallowed.
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Exposed as Long but stored in an Integer field. The setter's CInt throws an
    ''' OverflowException for a value outside the Integer range, and the getter widens the stored
    ''' value back to Long.
    ''' </summary>
    Public Property LocalMtiId() As Long
        Get
            Return instrumentId
        End Get
        Set(ByVal value As Long)
            instrumentId = CInt(value)
        End Set
    End Property
    Public Property SelectedNodeName() As System.Windows.Forms.TreeNode
        Get
            Return _SelectedNodeName
        End Get
        Set(ByVal value As System.Windows.Forms.TreeNode)
            _SelectedNodeName = value
        End Set
    End Property
    Public Property ElapsedTime() As Integer
        Get
            Return iSecondsElapsed
        End Get
        Set(ByVal Value As Integer)
            iSecondsElapsed = Value
        End Set
    End Property
    Public Property StackedValueDisplay() As Boolean
        Get
            Return stackeDisplayed
        End Get
        Set(ByVal Value As Boolean)
            stackeDisplayed = Value
        End Set
    End Property
    Public Property IsSnapShotExists() As Boolean
        Get
            Return isSnapShotExistsValue
        End Get
        Set(ByVal Value As Boolean)
            isSnapShotExistsValue = Value
        End Set
    End Property
    Public Property IsRecordOptionExists() As Boolean
        Get
            Return isRecordOptionExistsValue
        End Get
        Set(ByVal Value As Boolean)
            isRecordOptionExistsValue = Value
        End Set
    End Property

    ' Get trend values
    Public ReadOnly Property Trends() As BETrendCollection
        Get
            Return trendData
        End Get
    End Property

    ''' <summary>
    ''' TestId selects which header cells CreateConfigurationHeaderTableFormat and
    ''' CreateHeaderTableFormat emit, so it must hold the current test's id before those builders
    ''' run.
    ''' </summary>
    Public Property TestId() As Integer
        Get
            Return testElementId
        End Get
        Set(ByVal value As Integer)
            testElementId = value
        End Set
    End Property

    ''' <summary>
    ''' Read back by CreateDurationTableFormat, which prints "NA" after the label only when this is
    ''' Nothing; an empty string is appended as is.
    ''' </summary>
    Public Property StartTime() As String
        Get
            Return testStartTime
        End Get
        Set(ByVal value As String)
            testStartTime = value
        End Set
    End Property
    ''' <summary>
    ''' The procedure-time builders read this property's backing field directly and apply the same
    ''' rule: Nothing becomes "NA".
    ''' </summary>
    Public Property TestProcedureStartTime() As String
        Get
            Return procedureStartTime
        End Get
        Set(ByVal value As String)
            procedureStartTime = value
        End Set
    End Property
    Public Property TestProcedureEndTime() As String
        Get
            Return procedureEndTime
        End Get
        Set(ByVal value As String)
            procedureEndTime = value
        End Set
    End Property
    Public Property DurationValue() As String
        Get
            Return duration
        End Get
        Set(ByVal value As String)
            duration = value
        End Set
    End Property
    ''' <summary>
    ''' The backing field starts as True, so comments count as visible until a caller clears this.
    ''' </summary>
    Public Property CommentVisible() As Boolean
        Get
            Return bCommentVisible
        End Get
        Set(ByVal value As Boolean)
            bCommentVisible = value
        End Set
    End Property

    ' Create formatting string for print out table
    ' this is also used to create header, with --- lines.
    Private Sub CreateBlankTableFormat(ByVal ansurReport As IAnsurReport, ByRef format As String, ByRef header As String)
        ' Produces a header row whose single cell has no text, using the same three-column layout
        ' as the other single-cell builders.
        Try
            Dim lCol As Integer
            ' Integer division (\) truncates: a page width of 10000 gives (10000 - 1120) \ 3 =
            ' 2960. A page width under 1120 yields a negative lCol, which flows unchanged into the
            ' format numbers.
            lCol = (ansurReport.PageWidth(EAnsurReportTextStyle.eAnsurStyleTableDefault) - 1120) \ 3
            header = "|{\i\b };"
            ' Arithmetic binds tighter than &, so with lCol = 2960 this yields
            ' "|<5920|>+|^+!2237". The first entry is twice lCol and the last is lCol - 723.
            format = "|<" & 2 * lCol & "|>+|^+!" & lCol - 723
            ' Frames the layout with a 560 entry on each side and closes it with ";". For lCol =
            ' 2960 the final string is "<+560|<5920|>+|^+!2237|<+560;".
            format = "<+" & 560 & format & "|<+" & 560 & ";"
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ' Create formatting string for print out table
    ' this is also used to create header, with --- lines.
    Private Sub CreateDurationTableFormat(ByVal ansurReport As IAnsurReport, ByRef format As String, ByRef header As String)
        ' Same layout as CreateBlankTableFormat, but the header cell carries the translated
        ' start-time label followed by StartTime.
        Try
            Dim DurationHeader, StartTimeHeader As String
            Dim lCol As Integer
            StartTimeHeader = ansurReport.Translate("VTPlus", "20807::Start Time:")
            DurationHeader = ansurReport.Translate("VTPlus", "20884::Duration: ")
            lCol = (ansurReport.PageWidth(EAnsurReportTextStyle.eAnsurStyleTableDefault) - 1120) \ 3

            ' Only Nothing is replaced by "NA". The check goes through the StartTime property,
            ' which returns the testStartTime field.
            If StartTime Is Nothing Then StartTimeHeader = StartTimeHeader & "NA" Else StartTimeHeader = StartTimeHeader & StartTime
            If DurationValue Is Nothing Then DurationHeader = DurationHeader & "NA" Else DurationHeader = DurationHeader & DurationValue


            ' The label and its value share one header cell, inside the same {\i\b ...} group used
            ' by the other builders.
            header = "|{\i\b " & StartTimeHeader & "};"
            format = "|<" & 2 * lCol & "|>+|^+!" & lCol - 723
            format = "<+" & 560 & format & "|<+" & 560 & ";"

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Builds the procedure start-time row: the translated label followed by procedureStartTime, or
    ''' "NA" when that is Nothing, in the shared single-cell layout.
    ''' </summary>
    Private Sub CreateProcedureStartDurationTableFormat(ByVal ansurReport As IAnsurReport, ByRef format As String, ByRef header As String)
        Try
            Dim DurationHeader, procedureStartTimeHeader As String
            Dim lCol As Integer
            DurationHeader = ansurReport.Translate("VTPlus", "20882::Procedure End Time:")
            procedureStartTimeHeader = ansurReport.Translate("VTPlus", "20883::Procedure Start Time:")
            lCol = (ansurReport.PageWidth(EAnsurReportTextStyle.eAnsurStyleTableDefault) - 1120) \ 3


            If procedureStartTime Is Nothing Then procedureStartTimeHeader = procedureStartTimeHeader & "NA" Else procedureStartTimeHeader = procedureStartTimeHeader & procedureStartTime
            procedureStartTimeHeader = procedureStartTimeHeader

            header = "|{\i\b " & procedureStartTimeHeader & "};"
            format = "|<" & 2 * lCol & "|>+|^+!" & lCol - 723
            format = "<+" & 560 & format & "|<+" & 560 & ";"
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The caller supplies the finished heading text in TestSettings. It goes into the header cell
    ''' untranslated, so translation and any "NA" handling are the caller's job.
    ''' </summary>
    Private Sub CreateTestSettings(ByVal ansurReport As IAnsurReport, ByVal TestSettings As String, ByRef format As String, ByRef header As String)
        Try
            Dim lCol As Integer
            lCol = (ansurReport.PageWidth(EAnsurReportTextStyle.eAnsurStyleTableDefault) - 1120) \ 3
            header = "|{\i\b " & TestSettings & "};"
            format = "|<" & 2 * lCol & "|>+|^+!" & lCol - 723
            format = "<+" & 560 & format & "|<+" & 560 & ";"
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Fixed heading row holding only the translated result label, with the shared single-cell
    ''' layout.
    ''' </summary>
    Private Sub CreateReportTableFormat(ByVal ansurReport As IAnsurReport, ByRef format As String, ByRef header As String)
        Try
            Dim ReportHeader As String
            Dim lCol As Integer
            ReportHeader = ansurReport.Translate("VTPlus", "312::Result:")
            lCol = (ansurReport.PageWidth(EAnsurReportTextStyle.eAnsurStyleTableDefault) - 1120) \ 3
            header = "|{\i\b " & ReportHeader & "};"
            format = "|<" & 2 * lCol & "|>+|^+!" & lCol - 723
            format = "<+" & 560 & format & "|<+" & 560 & ";"
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Procedure end-time row: the translated label followed by procedureEndTime, or "NA" when that
    ''' is Nothing.
    ''' </summary>
    Private Sub CreateProcedureEndDurationTableFormat(ByVal ansurReport As IAnsurReport, ByRef format As String, ByRef header As String)
        Try
            Dim DurationHeader As String
            Dim lCol As Integer
            DurationHeader = ansurReport.Translate("VTPlus", "20882::Procedure End Time:")
            lCol = (ansurReport.PageWidth(EAnsurReportTextStyle.eAnsurStyleTableDefault) - 1120) \ 3
            If procedureEndTime Is Nothing Then DurationHeader = DurationHeader & "NA" Else DurationHeader = DurationHeader & procedureEndTime
            DurationHeader = DurationHeader
            header = "|{\i\b " & DurationHeader & "};"
            format = "|<" & 2 * lCol & "|>+|^+!" & lCol - 723
            format = "<+" & 560 & format & "|<+" & 560 & ";"
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub

    'Changes for Compliance
    'Binging the Header First and Leaving the First Column for Parameters. 
    Private Sub CreateStandardFormat(ByVal ansurReport As IAnsurReport, ByVal Standard As ITestSetup, ByRef format As String, ByRef header As String)
        Try
            Dim selectedStandardString As String = Nothing
            Dim selectedStandardValue As String = Nothing
            Dim lCol As Integer
            ' SelectedStandards is indexed from 1, so Item(1) is the first selected standard. Only
            ' its CompleteName is printed, and any further selections are left out of the header.
            ' With an empty collection the string stays Nothing.
            If Standard.SelectedStandards.Count > 0 Then selectedStandardString = Standard.SelectedStandards.Item(1).CompleteName
            selectedStandardValue = ansurReport.Translate("VTPlus", "20400::Selected Standard:")
            lCol = (ansurReport.PageWidth(EAnsurReportTextStyle.eAnsurStyleTableDefault) - 1120) \ 3
            ' A missing selection, or a CompleteName of Nothing, becomes "NA" after the translated
            ' label.
            If selectedStandardString Is Nothing Then selectedStandardString = selectedStandardValue & "NA" Else selectedStandardString = selectedStandardValue & selectedStandardString
            header = "|{\i\b " & selectedStandardString & "};"
            format = "|<" & 2 * lCol & "|>+|^+!" & lCol - 723
            format = "<+" & 560 & format & "|<+" & 560 & ";"
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub

    'Changes for Compliance
    Private Sub CreateConfigurationHeaderTableFormat(ByVal ansurReport As IAnsurReport, ByRef format As String, ByRef header As String)
        Dim ConfigHeader, LimitsHeader, SelectFlowPortHeader, TestDurationHeader As String
        Dim lCol As Integer
        Try
            ' The gas type and limits prefixes are the literals "GasType:" and "LimitsApplyTo:"
            ' and are not translated; only the values returned by GetGastype and GetLimits go
            ' through Translate.
            ConfigHeader = "GasType:" & ansurReport.Translate("VTPlus", GetGastype)
            LimitsHeader = "LimitsApplyTo:" & ansurReport.Translate("VTPlus", GetLimits)
            ' FullBreadthParameterTestId and ContinuosFlowTestId tests get the flow port/sensor
            ' label. Every other test id, the leak test included, gets the pressure port label.
            ' The port value itself comes from GetFlowportSelected in both cases.
            If (Me.TestId = PlugInConstants.FullBreadthParameterTestId Or Me.TestId = PlugInConstants.ContinuosFlowTestId) Then
                SelectFlowPortHeader = ansurReport.Translate("VTPlus", "20306::Flow Port/Sensor") & ":" & ansurReport.Translate("VTPlus", GetFlowportSelected)
            Else
                SelectFlowPortHeader = ansurReport.Translate("VTPlus", "20512::Pressure Port") & ":" & ansurReport.Translate("VTPlus", GetFlowportSelected)
            End If
            ' The text from GetTestduration is appended after the translated label without
            ' translation.
            TestDurationHeader = ansurReport.Translate("VTPlus", "20505::Test Duration") & ":" & GetTestduration()
            ' The four columns take 1 + 1 + 2 + 1 = 5 shares. With a page width of 10000, lCol =
            ' 8880 \ 5 = 1776 and the finished format is
            ' "<+560|<1776|^+1776|^+3552|>+!1776|<+560;".
            lCol = (ansurReport.PageWidth(EAnsurReportTextStyle.eAnsurStyleTableDefault) - 1120) \ 5
            ' Cells appear in the order gas type, test duration, limits, port, which differs from
            ' the order the strings were built in. The format below must keep four entries to
            ' match these four cells.
            header = "|{\i\b " & ConfigHeader & "}|{\i\b " & TestDurationHeader & "}|{\i\b " & LimitsHeader & "}|{\i\b " & SelectFlowPortHeader & "};"
            'Layout with aceptable width
            format = "|<" & lCol & "|^+" & (lCol) & "|^+" & (lCol * 2) & "|>+!" & (lCol)
            ' This is a typically uselss entity, but it ensures proper width of the columns:
            format = "<+" & 560 & format & "|<+" & 560 & ";"
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Builds the column-title row above the measurement table; which titles appear depends on
    ''' TestId.
    ''' </summary>
    Private Sub CreateHeaderTableFormat(ByVal ansurReport As IAnsurReport, ByRef format As String, ByRef header As String)
        Try
            Dim measurementsValue, limitsValue, ventilatorValue As String
            Dim lCol As Integer
            ventilatorValue = ansurReport.Translate("VTPlus", "20879::Ventilator")
            measurementsValue = ansurReport.Translate("VTPlus", "20880::Measurements")
            limitsValue = ansurReport.Translate("VTPlus", "20881::Limits")
            ' Divides the printable width into four shares. With a page width of 10000, lCol =
            ' 8880 \ 4 = 2220, and the first column gets 2220 - 723 = 1497.
            lCol = (ansurReport.PageWidth(EAnsurReportTextStyle.eAnsurStyleTableDefault) - 1120) \ 4
            'replaced the  spacing in header by grammar and also need to include the "Ventilator."
            If (Me.TestId = PlugInConstants.LeakTestId) Then
                ' Leak test layout: two empty title cells, then Measurements and Limits, then a
                ' trailing empty cell.
                header = "|{\i\b }|{\i\b }|{\i\b " & measurementsValue & "}|{\i\b " & limitsValue & "}|{\i\b };"
                format = "|<" & lCol - 723 & "|^+" & lCol & "|<+" & lCol & "|<+" & lCol & "|>+!"
                format = "<+" & 560 & format & "|<+" & 560 & ";"
            ElseIf (Me.TestId = PlugInConstants.FullBreadthParameterTestId Or Me.testElementId = PlugInConstants.ContinuosFlowTestId) Then
                ' The ElseIf tests TestId through its property and testElementId directly, and
                ' both read the same field. This layout puts Ventilator, Measurements and Limits
                ' after a blank first cell. For any other TestId neither branch runs, so header
                ' and format keep whatever values the caller passed in.
                header = "|{\i\b }|{\i\b " & ventilatorValue & "}|{\i\b " & measurementsValue & "}|{\i\b " & limitsValue & "};"
                format = "|<" & lCol - 723 & "|<+" & lCol & "|<+" & lCol & "|^+" & lCol & "|>+!"
                format = "<+" & 560 & format & "|<+" & 560 & ";"
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region


End Class

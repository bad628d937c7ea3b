' Displays ventilator test results in a results grid and decides pass or fail for each parameter
' against its limits. Initialize builds a caption grid above GrdTestResults, and the resize,
' column-width and scroll handlers keep that grid's widths and scroll offset in step with the
' results grid. New data arrives through BindResultSet. With defaultCheck set, it binds a full
' list as the grid's data source. Otherwise DoDisplay rewrites the existing rows from the latest
' values, and ValidateLimitValues then marks each row Pass or Fail, updates the shared status
' fields and may show the invalid-parameter form. Status lives in the grid's own Status column,
' which GetStatus, the row colouring and ClearGrid all read or reset; Initialize must run first
' because it builds the caption columns and stores the limit list that validation walks.
Imports System.IO
Imports AnsurTypeLib
Imports PlugInDTO
Imports PlugInView.ToolbarView
Imports System.Text
Imports PlugInPresenter

''' <summary>
''' Holds the result grid, its caption grid and the pass/fail state. Much of that state is Shared,
''' so every instance sees the same result status, popup flags, start and end values and device
''' name.
''' </summary>
Public Class TestResultView

    ''' <summary>
    ''' Result of the latest validation pass for this view. The row checks overwrite it freely, but
    ''' in the standards stage at the end of ValidateLimitValues a Fail is never turned back into
    ''' Pass.
    ''' </summary>
    Public merstatus As EResultStatus

    ''' <summary>
    ''' Shared across instances and set by whichever row or standard limit was checked last. It
    ''' therefore reflects the latest check, not the worst one.
    ''' </summary>
    Public Shared resultStatus As AnsurTypeLib.EResultStatus

    Private miscLimitsObj As AnsurTypeLib.IStandardColl
    Dim bmfShowMaxMinAvg As Boolean
    ''' <summary>
    ''' Result object of the owning test element, taken in Initialize.
    ''' </summary>
    Dim mirdResultObj As AnsurTypeLib.IResultData
    ''' <summary>
    ''' Status text from validation is written to the label of this view's own ToolbarView, which is
    ''' created together with the view.
    ''' </summary>
    Private axxtgToolbarObj As ToolbarView = New ToolbarView
    ''' <summary>
    ''' Full result list bound as the grid's data source on the first display pass. It is only
    ''' replaced when BindResultSet is called with defaultCheck set.
    ''' </summary>
    Private listGlobal As List(Of TestGuideResults)
    ''' <summary>
    ''' Scratch list that DoDisplay fills, in totalParamlist order, with the parameters to show. It
    ''' is emptied in DoDisplay's Finally block after every pass.
    ''' </summary>
    Private actuallist As List(Of TestGuideResults)
    ''' <summary>
    ''' Latest values for every parameter, passed in on each BindResultSet call. Both the
    ''' incremental display and the standard-limit checks read it.
    ''' </summary>
    Private totalParamlist As List(Of TestGuideResults)
    ''' <summary>
    ''' Keys of the parameters currently selected, copied from ToolbarView.actuallist at the start
    ''' of each incremental display.
    ''' </summary>
    Private actualKeys As List(Of String)
    ''' <summary>
    ''' Raised when the selection changes. It carries the selected row's name, its Min and Max cells
    ''' (with placeholder values turned into empty strings) and the stored start and end test
    ''' values.
    ''' </summary>
    Public Event UpdateParamDetails(ByVal selectedParameter As String, ByVal selectedMin As String, ByVal selectedMax As String, ByVal startTestVale As String, ByVal endTestValue As String)
    ''' <summary>
    ''' Raised after each incremental display with the list of rows just written. That same list is
    ''' cleared as soon as the handlers return, so a handler that needs it later must copy its
    ''' contents.
    ''' </summary>
    Public Event UpdateParameterList(ByVal testResult As List(Of TestGuideResults))
    Dim commonClassObject As Common.PlugInConstants
    ''' <summary>
    ''' True makes DoDisplay rebind the whole grid. BindResultSet sets it from defaultCheck, and
    ''' DoDisplay sets it back to False once binding is done.
    ''' </summary>
    Dim flFirstTime As Boolean
    ''' <summary>
    ''' Pairs whose Key is used late-bound as an indexable collection of items that expose KeyName,
    ''' Low and High. Only the last stage of ValidateLimitValues reads them.
    ''' </summary>
    Public LImitValuesListStandards As List(Of KeyValuePair(Of Object, String))

    Public Shared selectedStandard As String
    Dim LimitsTitle As String
    Dim MeasurementTitle As String
    Dim VentilatorTitle As String
    Dim ResultGridTitle As String
    Dim invalidParameter(3) As String
    Dim firstOut As Boolean = True
    ''' <summary>
    ''' Set when the invalid-parameter form is shown. While it is True, no further form is built or
    ''' counted, until code elsewhere resets it.
    ''' </summary>
    Public Shared messagePopped As Boolean
    ''' <summary>
    ''' Screen passed to Initialize; ValidateLimitValues calls its reset method when okPressed is
    ''' set.
    ''' </summary>
    Dim testGuideObject As TestGuideScreen
    ''' <summary>
    ''' If this is True when a validation pass finds invalid parameters, the calculation is reset
    ''' through the test guide screen instead of failing those rows. The flag is then cleared.
    ''' </summary>
    Public Shared okPressed As Boolean
    ''' <summary>
    ''' Form listing the invalid parameters; a new one is created on each qualifying validation
    ''' pass.
    ''' </summary>
    Public Shared frmInvalidParamInfo As frmInvalidParameter
    ''' <summary>
    ''' When True, the Setting column is hidden after every display pass.
    ''' </summary>
    Public Shared IsLeakTest As Boolean
    ''' <summary>
    ''' Kept across calls. BindResultSet only overwrites these when a non-empty value is passed, and
    ''' the selection handler forwards them with every detail update.
    ''' </summary>
    Public Shared startTestValue As String = ""
    Public Shared endTestValue As String = ""
    ''' <summary>
    ''' Counts validation passes that found invalid parameters while messagePopped was False. The
    ''' form is shown only when this count is a multiple of 3.
    ''' </summary>
    Public Shared counterPopUp As Integer = 0
    ''' <summary>
    ''' Compared with one device name in DoDisplay. For that device, four parameter keys get a
    ''' not-available tooltip instead of values.
    ''' </summary>
    Public Shared ConnectedDevice As String

    ''' <summary>
    ''' Must run once before any data is bound. It stores the test guide screen, the owner's result
    ''' object and the default limit list that ValidateLimitValues reads. It then creates the
    ''' translation object and builds the caption grid. Every failure is logged with its stack trace
    ''' and rethrown to the caller.
    ''' </summary>
    Public Sub Initialize(ByVal testguideobj As TestGuideScreen, ByVal iteOwner As AnsurTypeLib.ITestElement, ByVal iscSelected As AnsurTypeLib.IStandardColl, ByVal fIsTrendTest As Boolean, ByVal LImitValuesListdefault As List(Of KeyValuePair(Of Object, String)))
        Try
            testGuideObject = testguideobj
            Dim objResult As AnsurTypeLib.ITestElement
            actuallist = New List(Of TestGuideResults)
            GrdTestResults.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter
            'adding the scroll event handler to the result grid.
            AddHandler GrdTestResults.Scroll, AddressOf GrdTestResults_Scroll
            'Adding the column width changed event handler to the test results grid.
            AddHandler GrdTestResults.ColumnWidthChanged, AddressOf GrdTestResults_ColumnWidthChanged
            Me.bmfShowMaxMinAvg = fIsTrendTest
            'set flag for trend test
            Me.bmfShowMaxMinAvg = fIsTrendTest
            objResult = iteOwner
            Me.mirdResultObj = objResult.Result
            objResult = Nothing
            Me.LImitValuesListStandards = LImitValuesListdefault
            commonClassObject = New Common.PlugInConstants()
            LimitsTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20326::Limits")
            MeasurementTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20325::Measurements")
            VentilatorTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20324::Ventilator")

            ' The caption grid only groups the result columns. Its three translated titles sit
            ' over the ventilator setting, the measurement columns and the limit columns, and the
            ' other captions stay blank.
            GrdTestResultsHeader.Columns.Add("Column1", "")
            GrdTestResultsHeader.Columns.Add("Column2", VentilatorTitle)
            GrdTestResultsHeader.Columns.Add("Column3", MeasurementTitle)
            GrdTestResultsHeader.Columns.Add("Column4", LimitsTitle)
            GrdTestResultsHeader.Columns.Add("Column5", "")
            GrdTestResultsHeader.Columns.Add("Column5", "")
            GrdTestResultsHeader.Columns.Add("Column6", "")

            ' Widths mirror the results grid so the captions line up. Group 2 spans result columns
            ' 2, 4, 5 and 6, and group 3 spans 7 and 8. Column 3 is skipped because it holds the
            ' hidden key. With every result column 60 wide, the measurement caption becomes 240
            ' and the limits caption 120. The width-changed and resize handlers repeat the same
            ' sums, so all three must stay in step.
            GrdTestResultsHeader.Columns(0).Width = GrdTestResults.Columns(0).Width
            GrdTestResultsHeader.Columns(1).Width = GrdTestResults.Columns(1).Width
            GrdTestResultsHeader.Columns(2).Width = GrdTestResults.Columns(2).Width + GrdTestResults.Columns(4).Width + GrdTestResults.Columns(5).Width + GrdTestResults.Columns(6).Width
            GrdTestResultsHeader.Columns(3).Width = GrdTestResults.Columns(7).Width + GrdTestResults.Columns(8).Width
            GrdTestResultsHeader.Columns(4).Width = GrdTestResults.Columns(9).Width
            GrdTestResultsHeader.Columns(5).Width = GrdTestResults.Columns(10).Width
            GrdTestResultsHeader.EnableHeadersVisualStyles = False
            GrdTestResultsHeader.Columns(1).HeaderCell.Style.BackColor = Color.SkyBlue
            GrdTestResultsHeader.Columns(2).HeaderCell.Style.BackColor = Color.LightGreen
            GrdTestResultsHeader.Columns(3).HeaderCell.Style.BackColor = Color.LightPink
            ' With no rows, the caption grid shows only its header line.
            GrdTestResultsHeader.RowCount = 0
            Dim intCounter As Byte
            ' Sorting is turned off on every caption column, so clicking a caption reorders
            ' nothing.
            For intCounter = 0 To 6
                GrdTestResultsHeader.Columns(intCounter).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            GrdTestResultsHeaderSet()
            lblTestResults.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20346::Test Results")

        Catch objEx As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while initialising the resultview" & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while initialising the resultview" & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Exception
            Common.LogClass.LogMessages(Me, "Exception while initialising the resultview" & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Re-applies the caption widths, the overall width and the scroll offset whenever a result
    ''' column is resized, using the same spans as Initialize.
    ''' </summary>
    Private Sub GrdTestResults_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)
        Try
            GrdTestResultsHeader.Width = GrdTestResults.Width
            GrdTestResultsHeader.Columns(0).Width = GrdTestResults.Columns(0).Width
            GrdTestResultsHeader.Columns(1).Width = GrdTestResults.Columns(1).Width
            GrdTestResultsHeader.Columns(2).Width = GrdTestResults.Columns(2).Width + GrdTestResults.Columns(4).Width + GrdTestResults.Columns(5).Width + GrdTestResults.Columns(6).Width
            GrdTestResultsHeader.Columns(3).Width = GrdTestResults.Columns(7).Width + GrdTestResults.Columns(8).Width
            GrdTestResultsHeader.Columns(4).Width = GrdTestResults.Columns(9).Width
            GrdTestResultsHeader.Columns(5).Width = GrdTestResults.Columns(10).Width
            GrdTestResultsHeader.HorizontalScrollingOffset = GrdTestResults.HorizontalScrollingOffset
            GrdTestResultsHeader.Refresh()
        Catch objEx As Common.GasFlowAnalyzerException
            LogError("Exception while GrdTestResults_ColumnWidthChanged", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Runtime.InteropServices.COMException
            LogError("Exception while GrdTestResults_ColumnWidthChanged", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Exception
            LogError("Exception while GrdTestResults_ColumnWidthChanged", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This event occurs when the results grid is scrolled.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GrdTestResults_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
        ' Keeps the caption grid scrolled horizontally with the results grid. Initialize attaches
        ' this handler separately from the Handles-based Scroll1 handler, so both run on each
        ' scroll.
        GrdTestResultsHeader.HorizontalScrollingOffset = GrdTestResults.HorizontalScrollingOffset
    End Sub

    'This subroutine updates the ParameterList once the new method is called
    Private Sub DoDisplay()
        '#Region "Declaration"
        Dim ties As Integer
        Dim iString As Integer
        Dim dblRatio As Double
        Dim iterations As Integer
        Dim rows As Integer
        Dim col As Integer
        Dim tooltiptext As String
        '#End Region
        Try
            ' Writes the result data into the grid in one of two modes. On the first pass after
            ' BindResultSet with defaultCheck, it normalises the first IE row and binds listGlobal
            ' as the data source. On later passes it copies the selected parameters from
            ' totalParamlist into the existing rows, cell by cell. A call from another thread is
            ' marshalled to the grid's thread, and the method runs again there.
            If GrdTestResults.InvokeRequired Then
                Dim d As New EventHandler(AddressOf DoDisplay)
                GrdTestResults.Invoke(d)
            Else
                If flFirstTime = True Then
                    ' Clearing the data source first makes the grid rebuild its rows and columns
                    ' from listGlobal, giving one row per list entry.
                    GrdTestResults.DataSource = Nothing
                    For iterations = 0 To listGlobal.Count - 1
                        ' Only the first entry keyed IE is normalised (Exit For), and only when
                        ' its unit is "1:n". Max, Min, Average and Current each become "1:x" with
                        ' two decimals. For example, "1:2.5" becomes "1:2.50" by reading the
                        ' number after the colon, and "0.5" becomes "1:2.00" by taking its
                        ' reciprocal. A plain 0 is left as it is, which avoids a division by zero.
                        ' Non-numeric text makes CDbl throw.
                        If listGlobal(iterations).KeyName = "IE" Then
                            If listGlobal(iterations).Unit = "1:n" Then
                                If listGlobal(iterations).Max IsNot Nothing Then
                                    If listGlobal(iterations).Max.Contains(":") Then
                                        dblRatio = CDbl(listGlobal(iterations).Max.Substring(listGlobal(iterations).Max.IndexOfAny(CType(":", Char())) + 1, listGlobal(iterations).Max.Length - listGlobal(iterations).Max.IndexOf(":") - 1))
                                        listGlobal(iterations).Max = "1:" + FormatNumber(dblRatio, 2, TriState.True)
                                    Else
                                        If CDbl(listGlobal(iterations).Max) <> 0 Then
                                            listGlobal(iterations).Max = "1:" + FormatNumber((1 / CDbl(listGlobal(iterations).Max)), 2, TriState.True)
                                        End If
                                    End If
                                End If
                                If listGlobal(iterations).Min IsNot Nothing Then
                                    If listGlobal(iterations).Min.Contains(":") Then
                                        dblRatio = CDbl(listGlobal(iterations).Min.Substring(listGlobal(iterations).Min.IndexOfAny(CType(":", Char())) + 1, listGlobal(iterations).Min.Length - listGlobal(iterations).Min.IndexOf(":") - 1))
                                        listGlobal(iterations).Min = "1:" + FormatNumber(dblRatio, 2, TriState.True)
                                    Else
                                        If CDbl(listGlobal(iterations).Min) <> 0 Then
                                            listGlobal(iterations).Min = "1:" + FormatNumber((1 / CDbl(listGlobal(iterations).Min)), 2, TriState.True)
                                        End If
                                    End If
                                End If
                                If listGlobal(iterations).Average IsNot Nothing Then
                                    If listGlobal(iterations).Average.Contains(":") Then
                                        dblRatio = CDbl(listGlobal(iterations).Average.Substring(listGlobal(iterations).Average.IndexOfAny(CType(":", Char())) + 1, listGlobal(iterations).Average.Length - listGlobal(iterations).Average.IndexOf(":") - 1))
                                        listGlobal(iterations).Average = "1:" + FormatNumber(dblRatio, 2, TriState.True)
                                    Else
                                        If CDbl(listGlobal(iterations).Average) <> 0 Then
                                            listGlobal(iterations).Average = "1:" + FormatNumber((1 / CDbl(listGlobal(iterations).Average)), 2, TriState.True)
                                        End If
                                    End If
                                End If
                                If listGlobal(iterations).Current IsNot Nothing Then
                                    If listGlobal(iterations).Current.Contains(":") Then
                                        dblRatio = CDbl(listGlobal(iterations).Current.Substring(listGlobal(iterations).Current.IndexOfAny(CType(":", Char())) + 1, listGlobal(iterations).Current.Length - listGlobal(iterations).Current.IndexOf(":") - 1))
                                        listGlobal(iterations).Current = "1:" + FormatNumber(dblRatio, 2, TriState.True)
                                    Else
                                        If CDbl(listGlobal(iterations).Current) <> 0 Then
                                            listGlobal(iterations).Current = "1:" + FormatNumber((1 / CDbl(listGlobal(iterations).Current)), 2, TriState.True)
                                        End If
                                    End If
                                End If
                            End If
                            Exit For
                        End If
                    Next
                    GrdTestResults.DataSource = listGlobal
                    ' Fail rows are drawn red and other rows that have a status are drawn black.
                    ' The Fail text is compared in translated form, so it must come from the same
                    ' language set as the status values.
                    For rows = 0 To listGlobal.Count - 1
                        If GrdTestResults.Rows(rows).Cells(10).Value = commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail") Then
                            GrdTestResults.Rows(rows).DefaultCellStyle.ForeColor = Color.Red
                        ElseIf GrdTestResults.Rows(rows).Cells(10).Value IsNot Nothing Then
                            GrdTestResults.Rows(rows).DefaultCellStyle.ForeColor = Color.Black
                        End If
                        GrdTestResults.Update()
                    Next
                    ' From now on, calls update the rows in place instead of rebinding.
                    flFirstTime = False
                Else
                    ' Incremental pass. It builds actuallist by walking totalParamlist in its own
                    ' order and keeping each entry whose key appears among the selected keys. A
                    ' key listed twice among the selected keys adds its entry twice.
                    actualKeys = ToolbarView.actuallist
                    If totalParamlist IsNot Nothing Then
                        For ties = 0 To totalParamlist.Count - 1
                            For iString = 0 To actualKeys.Count - 1
                                If totalParamlist(ties).KeyName.ToString() = actualKeys(iString).ToString() Then
                                    actuallist.Add(totalParamlist(ties))
                                End If
                            Next
                        Next
                    End If
                    ' Grid row i receives actuallist(i), so the grid must already hold at least as
                    ' many rows as there are entries, in the same order. Otherwise Rows(rows)
                    ' throws.
                    For rows = 0 To actuallist.Count - 1

                        ' For the device named here, the keys IHT, EHT, MP and AP only get a
                        ' tooltip on each visible cell plus their name. Their other cells keep
                        ' whatever they held before.
                        If ConnectedDevice = "VT305" Then
                            If (actuallist(rows).KeyName.ToString() = "IHT" Or actuallist(rows).KeyName.ToString() = "EHT" Or actuallist(rows).KeyName.ToString() = "MP" Or actuallist(rows).KeyName.ToString = "AP") Then
                                Dim tooltip As String = commonClassObject.LanguageSet.Translate("VTPlus", "21003::Parameter is NA for VT305")
                                GrdTestResults.Rows(rows).Cells(0).ToolTipText = tooltip
                                GrdTestResults.Rows(rows).Cells(1).ToolTipText = tooltip
                                GrdTestResults.Rows(rows).Cells(2).ToolTipText = tooltip
                                GrdTestResults.Rows(rows).Cells(4).ToolTipText = tooltip
                                GrdTestResults.Rows(rows).Cells(5).ToolTipText = tooltip
                                GrdTestResults.Rows(rows).Cells(6).ToolTipText = tooltip
                                GrdTestResults.Rows(rows).Cells(7).ToolTipText = tooltip
                                GrdTestResults.Rows(rows).Cells(8).ToolTipText = tooltip
                                GrdTestResults.Rows(rows).Cells(9).ToolTipText = tooltip
                                GrdTestResults.Rows(rows).Cells(10).ToolTipText = tooltip
                                GrdTestResults.Rows(rows).Cells(0).Value = actuallist(rows).ParameterName
                                GrdTestResults.InvalidateCell(0, rows)
                                GrdTestResults.Update()
                            Else
                                ' Column layout written here: 0 name, 1 setting, 2 current, 3 key
                                ' (hidden), 4 Min, 5 Average, 6 Max, 7 High, 8 Low, 9 Unit, 10
                                ' Status. The selection handler, ValidateLimitValues and ClearGrid
                                ' rely on the same positions or column names.
                                GrdTestResults.Rows(rows).Cells(0).Value = actuallist(rows).ParameterName
                                GrdTestResults.Rows(rows).Cells(1).Value = actuallist(rows).Setting
                                GrdTestResults.Rows(rows).Cells(2).Value = actuallist(rows).Current
                                GrdTestResults.Rows(rows).Cells(3).Value = actuallist(rows).KeyName
                                GrdTestResults.Rows(rows).Cells(4).Value = actuallist(rows).Min
                                GrdTestResults.Rows(rows).Cells(5).Value = actuallist(rows).Average
                                GrdTestResults.Rows(rows).Cells(6).Value = actuallist(rows).Max
                                GrdTestResults.Rows(rows).Cells(7).Value = actuallist(rows).High
                                GrdTestResults.Rows(rows).Cells(8).Value = actuallist(rows).Low
                                GrdTestResults.Rows(rows).Cells(9).Value = actuallist(rows).Unit
                                GrdTestResults.Rows(rows).Cells(10).Value = actuallist(rows).Status
                                ' Invalidating each written cell and then calling Update repaints
                                ' the row at once, instead of waiting for the next paint message.
                                GrdTestResults.InvalidateCell(0, rows)
                                GrdTestResults.InvalidateCell(1, rows)
                                GrdTestResults.InvalidateCell(2, rows)
                                GrdTestResults.InvalidateCell(3, rows)
                                GrdTestResults.InvalidateCell(4, rows)
                                GrdTestResults.InvalidateCell(5, rows)
                                GrdTestResults.InvalidateCell(6, rows)
                                GrdTestResults.InvalidateCell(7, rows)
                                GrdTestResults.InvalidateCell(8, rows)
                                GrdTestResults.InvalidateCell(9, rows)
                                GrdTestResults.InvalidateCell(10, rows)
                                GrdTestResults.Update()
                            End If
                        Else
                            ' Same per-row copy as above, used whenever another device is
                            ' connected.
                            GrdTestResults.Rows(rows).Cells(0).Value = actuallist(rows).ParameterName
                            GrdTestResults.Rows(rows).Cells(1).Value = actuallist(rows).Setting
                            GrdTestResults.Rows(rows).Cells(2).Value = actuallist(rows).Current
                            GrdTestResults.Rows(rows).Cells(3).Value = actuallist(rows).KeyName
                            GrdTestResults.Rows(rows).Cells(4).Value = actuallist(rows).Min
                            GrdTestResults.Rows(rows).Cells(5).Value = actuallist(rows).Average
                            GrdTestResults.Rows(rows).Cells(6).Value = actuallist(rows).Max
                            GrdTestResults.Rows(rows).Cells(7).Value = actuallist(rows).High
                            GrdTestResults.Rows(rows).Cells(8).Value = actuallist(rows).Low
                            GrdTestResults.Rows(rows).Cells(9).Value = actuallist(rows).Unit
                            GrdTestResults.Rows(rows).Cells(10).Value = actuallist(rows).Status
                            GrdTestResults.InvalidateCell(0, rows)
                            GrdTestResults.InvalidateCell(1, rows)
                            GrdTestResults.InvalidateCell(2, rows)
                            GrdTestResults.InvalidateCell(3, rows)
                            GrdTestResults.InvalidateCell(4, rows)
                            GrdTestResults.InvalidateCell(5, rows)
                            GrdTestResults.InvalidateCell(6, rows)
                            GrdTestResults.InvalidateCell(7, rows)
                            GrdTestResults.InvalidateCell(8, rows)
                            GrdTestResults.InvalidateCell(9, rows)
                            GrdTestResults.InvalidateCell(10, rows)
                            GrdTestResults.Update()
                        End If
                    Next
                    ' Calling the selection handler directly refreshes the detail display with the
                    ' new values of the selected row.
                    GrdTestResults_SelectionChanged(Nothing, Nothing)
                    RaiseEvent UpdateParameterList(actuallist)
                End If
                ' After every pass the key column is hidden and the translated captions are
                ' re-applied, because binding can regenerate the columns. ValidateLimitValues
                ' still reads the hidden KeyName cell.
                If GrdTestResults.ColumnCount > 0 Then
                    GrdTestResults.Columns(3).Visible = False
                    GrdTestResultsHeaderSet()
                End If
            End If

            ' The Setting column is looked up by name, so it must exist under exactly that name.
            If IsLeakTest Then
                GrdTestResults.Columns("Setting").Visible = False
            End If

        Catch objEx As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "20971::Exception while sending or receiving data." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "20971::Exception while sending or receiving data." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Exception
            Common.LogClass.LogMessages(Me, "20965::Exception while opening the port." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Finally
            ' actuallist is emptied after every pass, including failed ones, so the next
            ' incremental pass starts empty instead of piling up entries.
            If actuallist IsNot Nothing Then
                actuallist.Clear()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This procedure will updates the results grid header. 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GrdTestResultsHeaderSet()
        ' Sets translated captions on the result columns by fixed index, skipping hidden column 3.
        ' The first column is captioned as a waveform for the continuous-flow test and as a
        ' parameter otherwise. At least 11 columns must exist.
        Try
            If TestGuideScreen.TestID <> Common.PlugInConstants.ContinuosFlowTestId Then
                ResultGridTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20914::Parameter")
                GrdTestResults.Columns(0).HeaderText = ResultGridTitle
            Else
                ResultGridTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20912::WaveForm")
                GrdTestResults.Columns(0).HeaderText = ResultGridTitle
            End If
            ResultGridTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20915::Settings")
            GrdTestResults.Columns(1).HeaderText = ResultGridTitle

            ResultGridTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20916::Current")
            GrdTestResults.Columns(2).HeaderText = ResultGridTitle

            ResultGridTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20917::Min")
            GrdTestResults.Columns(4).HeaderText = ResultGridTitle

            ResultGridTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20919::Average")
            GrdTestResults.Columns(5).HeaderText = ResultGridTitle

            ResultGridTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20918::Max")
            GrdTestResults.Columns(6).HeaderText = ResultGridTitle

            ResultGridTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20922::High")
            GrdTestResults.Columns(7).HeaderText = ResultGridTitle

            ResultGridTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20921::Low")
            GrdTestResults.Columns(8).HeaderText = ResultGridTitle

            ResultGridTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20920 :: Unit")
            GrdTestResults.Columns(9).HeaderText = ResultGridTitle

            ResultGridTitle = commonClassObject.LanguageSet.Translate("VTPlus", "20934::Status")
            GrdTestResults.Columns(10).HeaderText = ResultGridTitle

            GrdTestResults.Refresh()
        Catch objEx As Common.GasFlowAnalyzerException
            LogError("Exception while GrdTestResultsHeaderSet", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Runtime.InteropServices.COMException
            LogError("Exception while GrdTestResultsHeaderSet", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Exception
            LogError("Exception while GrdTestResultsHeaderSet", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Recolours every row, not only the added ones, each time rows are added. The 11-cell check
    ''' skips rows that arrive before the Status column exists, and rows without a status keep their
    ''' colour.
    ''' </summary>
    Private Sub GrdTestResults_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles GrdTestResults.RowsAdded

        Dim i As Integer

        For i = 0 To GrdTestResults.RowCount - 1
            If GrdTestResults.Rows(i).Cells.Count >= 11 Then
                If GrdTestResults.Rows(i).Cells(10).Value IsNot Nothing Then
                    If GrdTestResults.Rows(i).Cells(10).Value = commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail") Then
                        GrdTestResults.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    ElseIf GrdTestResults.Rows(i).Cells(10).Value IsNot Nothing Then
                        GrdTestResults.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                    End If
                    GrdTestResults.Update()
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Autosizes row heights to the displayed cells on every scroll, so rows brought into view are
    ''' sized as they appear.
    ''' </summary>
    Private Sub GrdTestResults_Scroll1(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles GrdTestResults.Scroll
        Try
            GrdTestResults.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Catch objEx As Common.GasFlowAnalyzerException
            LogError("Exception while GrdTestResults_Scroll1", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Runtime.InteropServices.COMException
            LogError("Exception while GrdTestResults_Scroll1", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Exception
            LogError("Exception while GrdTestResults_Scroll1", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    '#Region "GetStatus"
    Public Function GetStatus() As Boolean
        'Returns FALSE if all tests Pass 
        '      TRUE  if one test Fails
        '#Region "Declaration"
        Dim strStatus As String
        Dim flag As Boolean
        '#End Region
        Try
            ' Scans every row and compares each Status cell with the translated Fail text. Rows
            ' with no status are skipped, and an empty grid gives False.
            flag = False
            For Each Row As DataGridViewRow In GrdTestResults.Rows
                If Row.Cells("Status").Value IsNot Nothing Then
                    strStatus = Row.Cells("Status").Value.ToString
                    If strStatus = commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail") Then
                        flag = True
                    End If
                End If
            Next
            Return flag
        Catch objEx As Common.GasFlowAnalyzerException
            LogError("Exception while Getting the Status", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Runtime.InteropServices.COMException
            LogError("Exception while Getting the Status", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Exception
            LogError("Exception while Getting the Status", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Function
    '#End Region

    <STAThread()> _
    Public Sub BindResultSet(ByVal list As List(Of TestGuideResults), ByVal totallist As List(Of TestGuideResults), Optional ByVal defaultCheck As Boolean = False, Optional ByVal startTest As String = "", Optional ByVal endTest As String = "")
        Try
            ' Entry point for new results. An empty start or end value leaves the stored one
            ' unchanged, so a caller can pass just one of them. With defaultCheck True, the given
            ' list becomes the bound list and the grid is rebuilt. With False, the list argument
            ' is ignored, only totallist is used, and the rows are then validated. Typically a
            ' first call with True binds the rows, and later calls with False refresh and validate
            ' them.
            If startTest <> "" Then
                startTestValue = startTest
            End If

            If endTest <> "" Then
                endTestValue = endTest
            End If
            ' A fresh translation object is created on every call, before DoDisplay and the
            ' validation use it.
            commonClassObject = New Common.PlugInConstants()
            If defaultCheck = True Then
                listGlobal = list
            End If
            totalParamlist = totallist
            flFirstTime = defaultCheck
            ' Marshals to the UI thread when called from another thread. DoDisplay repeats the
            ' same check, so both paths end up on the grid's thread.
            If GrdTestResults.InvokeRequired Then
                Dim d As New EventHandler(AddressOf DoDisplay)
                GrdTestResults.Invoke(d)
            Else
                DoDisplay()
            End If
            ' Validation runs only on incremental updates, after the rows hold the new values. It
            ' runs on the calling thread, not through Invoke.
            If defaultCheck = False Then
                ValidateLimitValues()
            End If

        Catch objEx As Common.GasFlowAnalyzerException
            LogError("Exception in BindResultSet", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Runtime.InteropServices.COMException
            LogError("Exception in BindResultSet", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Exception
            LogError("Exception in BindResultSet", objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Decides pass or fail for every grid row, then checks the standard limits against
    ''' totalParamlist. Each row's Current, Min, Max and Average are read from the cells, and IE
    ''' values in "1:x" form are turned into decimals. The row is then compared with its Low and
    ''' High limits. Rows showing a placeholder current value while limits exist are collected by
    ''' name for the invalid-parameter form. Results go to the Status cell, the row colour, the
    ''' toolbar label and both status fields.
    ''' </summary>
    Private Sub ValidateLimitValues()
        Try
            Dim sb As New Text.StringBuilder
            Dim iCount As Integer = 0
            Dim Current As String = ""
            Dim Min As String = ""
            Dim Max As String = ""
            Dim Average As String = ""
            Dim High As String = ""
            Dim Low As String = ""
            Dim CountAvailable As Integer = 0
            Dim highVal As String = ""
            Dim lowval As String = ""
            For Each row As DataGridViewRow In GrdTestResults.Rows
                CountAvailable = 0
                If row.Cells("Low").Value.ToString IsNot Nothing Then
                    Low = row.Cells("Low").Value.ToString
                End If
                If row.Cells("High").Value.ToString IsNot Nothing Then
                    High = row.Cells("High").Value.ToString
                End If
                ' A missing value is treated as "0", so the numeric comparisons below can still
                ' run.
                If row.Cells("Current").Value IsNot Nothing Then
                    Current = row.Cells("Current").Value.ToString
                Else
                    Current = "0"
                    CountAvailable = CountAvailable + 1
                End If

                If row.Cells("Min").Value IsNot Nothing Then
                    Min = row.Cells("Min").Value.ToString
                Else
                    Min = "0"
                    CountAvailable = CountAvailable + 1
                End If

                If row.Cells("Max").Value IsNot Nothing Then
                    Max = row.Cells("Max").Value.ToString
                Else
                    Max = "0"
                    CountAvailable = CountAvailable + 1
                End If

                If row.Cells("Average").Value IsNot Nothing Then
                    Average = row.Cells("Average").Value.ToString
                Else
                    Average = "0"
                End If
                ' For the IE key, a value "1:x" is replaced by its reciprocal 1/x so it can be
                ' compared with decimal limits. For example, a Current of "1:2" becomes "0.5".
                If row.Cells("KeyName").Value.ToString = "IE" Then
                    If (row.Cells("Current").Value IsNot Nothing) Then
                        If (row.Cells("Current").Value.Contains(":")) Then
                            Current = CStr(1 / row.Cells("Current").Value.Substring(row.Cells("Current").Value.IndexOfAny(":") + 1, row.Cells("Current").Value.Length - row.Cells("Current").Value.IndexOf(":") - 1))
                        End If
                    End If
                    If (row.Cells("Max").Value IsNot Nothing) Then
                        If (row.Cells("Max").Value.Contains(":")) Then
                            Max = CStr(1 / row.Cells("Max").Value.Substring(row.Cells("Max").Value.IndexOfAny(":") + 1, row.Cells("Max").Value.Length - row.Cells("Max").Value.IndexOf(":") - 1))
                        End If
                    End If
                    If (row.Cells("Average").Value IsNot Nothing) Then
                        If (row.Cells("Average").Value.Contains(":")) Then
                            Average = CStr(1 / row.Cells("Average").Value.Substring(row.Cells("Average").Value.IndexOfAny(":") + 1, row.Cells("Average").Value.Length - row.Cells("Average").Value.IndexOf(":") - 1))
                        End If
                    End If
                    If (row.Cells("Min").Value IsNot Nothing) Then
                        If (row.Cells("Min").Value.Contains(":")) Then
                            Min = CStr(1 / row.Cells("Min").Value.Substring(row.Cells("Min").Value.IndexOfAny(":") + 1, row.Cells("Min").Value.Length - row.Cells("Min").Value.IndexOf(":") - 1))
                        End If
                    End If
                    ' The High limit of IE is converted the same way. "1:4" gives 0.25. "-1:4" has
                    ' its minus sign removed, then its number negated and inverted, giving -0.25.
                    ' A value such as "2:1" keeps the part before the colon, 2, and a plain number
                    ' is used as it is. A zero after the colon stays 0 without inversion.
                    If String.IsNullOrEmpty(row.Cells("High").Value) = False Then
                        If row.Cells("High").Value.Contains("1:") Then
                            Dim customflg As Boolean = False
                            Dim highPrefix As String
                            If row.Cells("High").Value.Contains("-") = True Then
                                highPrefix = "-1:"
                                customflg = True
                            Else
                                highPrefix = "1:"
                            End If

                            If customflg = False Then
                                highVal = row.Cells("High").Value.Split(":"c)(1)
                            Else
                                highVal = row.Cells("High").Value.Trim("-")
                                highVal = highVal.Split(":"c)(1)
                            End If

                            highVal = highVal.Trim(CType(":", Char))
                            If customflg = True Then
                                highVal = CStr(-CDbl(highVal))
                            End If
                            If String.IsNullOrEmpty(highVal) = False AndAlso CDbl(highVal) <> 0 Then
                                highVal = CStr(1 / CDbl(highVal))
                            End If
                        Else
                            If row.Cells("High").Value.Contains(":1") = True Then
                                highVal = CStr(row.Cells("High").Value.Split(":"c)(0))
                            Else
                                highVal = CStr(row.Cells("High").Value)
                            End If

                        End If
                        ' highVal and lowval are declared for the whole method, so the values
                        ' computed for the last IE row are reused by the standards stage at the
                        ' end.
                        High = highVal
                    End If
                    ' Same conversion for the Low limit, with the same examples: "1:4" gives 0.25
                    ' and "-1:4" gives -0.25.
                    If String.IsNullOrEmpty(row.Cells("Low").Value) = False Then
                        If row.Cells("Low").Value.Contains("1:") Then
                            Dim customflg As Boolean = False
                            Dim lowPrefix As String
                            If row.Cells("Low").Value.Contains("-") = True Then
                                lowPrefix = "-1:"
                                customflg = True
                            Else
                                lowPrefix = "1:"
                            End If

                            If customflg = False Then
                                lowval = row.Cells("Low").Value.Split(":"c)(1)
                            Else
                                lowval = row.Cells("Low").Value.Trim("-")
                                lowval = lowval.Split(":"c)(1)
                            End If

                            lowval = lowval.Trim(CType(":", Char))
                            If customflg = True Then
                                lowval = CStr(-CDbl(lowval))
                            End If
                            If String.IsNullOrEmpty(lowval) = False AndAlso CDbl(lowval) <> 0 Then
                                lowval = CStr(1 / CDbl(lowval))
                            End If
                        Else
                            If row.Cells("Low").Value.Contains(":1") = True Then
                                lowval = CStr(row.Cells("Low").Value.Split(":"c)(0))
                            Else
                                lowval = CStr(row.Cells("Low").Value)
                            End If
                        End If
                        Low = lowval
                    End If

                End If
                ' Rows keyed TEMP or RELHUM skip this check. For any other row, a current value of
                ' "*****" or "----" with at least one limit set fails the row, records its name
                ' for the form and raises AutomaticSnap. Otherwise, a row not already failed and
                ' with a Min and Max other than "----" is marked Pass, ahead of the numeric checks
                ' below.
                If (row.Cells("KeyName").Value.ToString <> "TEMP" And row.Cells("KeyName").Value.ToString <> "RELHUM") Then
                    If (Current = "*****" OrElse Current = "----") And ((Low <> "") Or (High <> "")) Then
                        sb.Append(row.Cells(0).Value.ToString)
                        sb.Append(vbNewLine)
                        row.DefaultCellStyle.ForeColor = Color.Red
                        row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail")
                        merstatus = EResultStatus.RS_Fail
                        resultStatus = EResultStatus.RS_Fail
                        axxtgToolbarObj.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                        RaiseEvent AutomaticSnap()

                    ElseIf row.Cells("Status").Value <> commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail") And (Max <> "----" And Min <> "----") Then
                        row.DefaultCellStyle.ForeColor = System.Drawing.Color.Empty
                        row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20342::Pass")
                        resultStatus = EResultStatus.RS_Pass
                        merstatus = EResultStatus.RS_Pass
                        axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                    End If

                End If

                If Current <> "*****" AndAlso Current <> "----" Then
                    If Common.PlugInConstants.mLimitsApplyto Then
                        If (Low <> "" And High <> "") Then
                            If ((Convert.ToDouble(Low) <= Convert.ToDouble(Average)) And (Convert.ToDouble(Average) <= Convert.ToDouble(High))) And (row.Cells("Status").Value <> commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail")) Then
                                row.DefaultCellStyle.ForeColor = Color.Empty
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20342::Pass")
                                resultStatus = EResultStatus.RS_Pass
                                merstatus = EResultStatus.RS_Pass
                                axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                            Else
                                row.DefaultCellStyle.ForeColor = Color.Red
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail")
                                merstatus = EResultStatus.RS_Fail
                                resultStatus = EResultStatus.RS_Fail
                                axxtgToolbarObj.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                                RaiseEvent AutomaticSnap()
                            End If

                        ElseIf (Low <> "" And High = "") Then
                            If ((Convert.ToDouble(Low) < Convert.ToDouble(Average)) And (row.Cells("Status").Value <> commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail"))) Then
                                row.DefaultCellStyle.ForeColor = Color.Empty
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20342::Pass")
                                resultStatus = EResultStatus.RS_Pass
                                merstatus = EResultStatus.RS_Pass
                                axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                            Else
                                row.DefaultCellStyle.ForeColor = Color.Red
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail")
                                merstatus = EResultStatus.RS_Fail
                                resultStatus = EResultStatus.RS_Fail
                                axxtgToolbarObj.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                                RaiseEvent AutomaticSnap()
                            End If
                        ElseIf (Low = "" And High <> "") Then
                            If ((Convert.ToDouble(Average) < Convert.ToDouble(High)) And (row.Cells("Status").Value <> commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail"))) Then
                                row.DefaultCellStyle.ForeColor = Color.Empty
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20342::Pass")
                                resultStatus = EResultStatus.RS_Pass
                                merstatus = EResultStatus.RS_Pass
                                axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                            Else
                                row.DefaultCellStyle.ForeColor = Color.Red
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail")
                                merstatus = EResultStatus.RS_Fail
                                resultStatus = EResultStatus.RS_Fail
                                axxtgToolbarObj.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                                RaiseEvent AutomaticSnap()
                            End If
                        Else
                            ' With no limits at all, the row passes unless it is already marked
                            ' Fail.
                            If ((Low = "" And High = "") And (row.Cells("Status").Value <> commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail"))) Then
                                row.DefaultCellStyle.ForeColor = Color.Empty
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20342::Pass")
                                resultStatus = EResultStatus.RS_Pass
                                merstatus = EResultStatus.RS_Pass
                                axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                            End If
                        End If
                    Else
                        If (Low <> "" And High <> "") Then
                            If ((Convert.ToDouble(Low) <= Convert.ToDouble(Min)) And (Convert.ToDouble(Max) <= Convert.ToDouble(High))) And (row.Cells("Status").Value <> commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail")) Then
                                row.DefaultCellStyle.ForeColor = Color.Empty
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20342::Pass")
                                resultStatus = EResultStatus.RS_Pass
                                merstatus = EResultStatus.RS_Pass
                                axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                            Else
                                row.DefaultCellStyle.ForeColor = Color.Red
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail")
                                merstatus = EResultStatus.RS_Fail
                                resultStatus = EResultStatus.RS_Fail
                                axxtgToolbarObj.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                                RaiseEvent AutomaticSnap()
                            End If
                        ElseIf (Low <> "" And High = "") Then
                            If ((Convert.ToDouble(Low) < Convert.ToDouble(Min)) And (row.Cells("Status").Value <> commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail"))) Then
                                row.DefaultCellStyle.ForeColor = Color.Empty
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20342::Pass")
                                resultStatus = EResultStatus.RS_Pass
                                merstatus = EResultStatus.RS_Pass
                                axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                            Else
                                row.DefaultCellStyle.ForeColor = Color.Red
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail")
                                merstatus = EResultStatus.RS_Fail
                                resultStatus = EResultStatus.RS_Fail
                                axxtgToolbarObj.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                                RaiseEvent AutomaticSnap()
                            End If
                        ElseIf (Low = "" And High <> "") Then
                            If ((Convert.ToDouble(Max) < Convert.ToDouble(High)) And (row.Cells("Status").Value <> commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail"))) Then
                                row.DefaultCellStyle.ForeColor = Color.Empty
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20342::Pass")
                                resultStatus = EResultStatus.RS_Pass
                                merstatus = EResultStatus.RS_Pass
                                axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                            Else
                                row.DefaultCellStyle.ForeColor = Color.Red
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail")
                                merstatus = EResultStatus.RS_Fail
                                resultStatus = EResultStatus.RS_Fail
                                axxtgToolbarObj.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                                RaiseEvent AutomaticSnap()
                            End If
                        Else
                            If ((Low = "" And High = "") And (row.Cells("Status").Value <> commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail"))) Then
                                row.DefaultCellStyle.ForeColor = Color.Empty
                                row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20342::Pass")
                                resultStatus = EResultStatus.RS_Pass
                                merstatus = EResultStatus.RS_Pass
                                axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                            End If
                        End If
                    End If
                Else
                    ' A "*****" value changes nothing here. A "----" value fails the row when
                    ' either limit is set and passes it when neither is.
                    If Current.Equals("----") Then
                        If (String.IsNullOrEmpty(Low) And String.IsNullOrEmpty(High)) = False Then
                            row.DefaultCellStyle.ForeColor = Color.Red
                            row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail")
                            resultStatus = EResultStatus.RS_Fail
                            merstatus = EResultStatus.RS_Fail
                            axxtgToolbarObj.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                            RaiseEvent AutomaticSnap()
                        Else
                            row.DefaultCellStyle.ForeColor = Color.Empty
                            row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20342::Pass")
                            resultStatus = EResultStatus.RS_Pass
                            merstatus = EResultStatus.RS_Pass
                            axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"

                        End If
                    End If
                End If
                ' Raised once for every row, on top of the raises on each failure above, so
                ' handlers run at least once per row.
                RaiseEvent AutomaticSnap()
            Next

            ' The form is built on each pass with invalid parameters while messagePopped is False,
            ' but shown only when counterPopUp is a multiple of 3. So counts 0, 3 and 6 show it,
            ' while 1 and 2 do not. Showing it sets messagePopped, which blocks this whole block
            ' until the flag is reset elsewhere.
            If (messagePopped = False) AndAlso sb.ToString() <> "" Then
                With commonClassObject.LanguageSet
                    frmInvalidParamInfo = New frmInvalidParameter()
                    frmInvalidParamInfo.rtbParamInfo.AppendText(.Translate("VTPlus", "20336::The following parameters ") + vbNewLine & sb.ToString() & vbNewLine & .Translate("VTPlus", "20337::are missing/invalid but there are limits attached to these measurements.") & vbNewLine & .Translate("VTPlus", "20338::What do you want to do with the limits?") & vbNewLine & .Translate("VTPlus", "20339::1.Click Fixed to Fix the problem and start the test again.") & vbNewLine & .Translate("VTPlus", "20340::2.Click Continue and Mark the test as failed for this parameter."))
                    frmInvalidParamInfo.Text = .Translate("VTPlus", "20341::VT Gas Flow Analyzer")
                    If (counterPopUp Mod 3 = 0) Then
                        messagePopped = True
                        frmInvalidParamInfo.BringToFront()
                        frmInvalidParamInfo.Show()
                    End If

                    counterPopUp += 1
                End With
            End If
            ' When invalid parameters were found, a pending okPressed resets the calculation
            ' through the test guide screen. Otherwise the collected rows are failed again,
            ' matched by the text of their first cell.
            If sb.ToString() <> "" Then
                'Before starting again ,fixing automatically
                If (okPressed = True) Then
                    Me.testGuideObject.AxXTgToolbar_ResetCalc()
                    okPressed = False
                Else

                    Dim myerr() As String = sb.ToString.Split(CChar(vbNewLine))
                    For j As Integer = 0 To myerr.Length - 1
                        If (myerr(j).ToString.Equals("") = False) Then
                            For Each row As DataGridViewRow In GrdTestResults.Rows
                                If String.Equals(myerr(j), row.Cells(0).Value.ToString()) = True Then
                                    row.DefaultCellStyle.ForeColor = Color.Red
                                    row.Cells("Status").Value = commonClassObject.LanguageSet.Translate("VTPlus", "20343::Fail")
                                    merstatus = EResultStatus.RS_Fail
                                    resultStatus = EResultStatus.RS_Fail
                                    axxtgToolbarObj.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                                End If
                            Next
                        End If
                        j += 1
                    Next
                End If
            End If
            sb = Nothing

            'Checking if limitvalues  applied to the current method running in the Application
            For standardIndex As Integer = 0 To LImitValuesListStandards.Count - 1
                ' Each standard's Key is used late-bound, so count and indexing must work on it,
                ' and each item must expose KeyName, Low and High. Every item whose key matches an
                ' entry in totalParamlist is checked against that entry's current value. When
                ' totalParamlist is Nothing, nothing is checked.
                For index As Integer = 0 To CInt(LImitValuesListStandards.Item(standardIndex).Key.count - 1)
                    If (totalParamlist IsNot Nothing) Then
                        For paramIndex As Integer = 0 To totalParamlist.Count - 1
                            If (LImitValuesListStandards.Item(standardIndex).Key(index).KeyName = totalParamlist(paramIndex).KeyName) Then
                                Low = LImitValuesListStandards.Item(standardIndex).Key(index).Low
                                High = LImitValuesListStandards.Item(standardIndex).Key(index).High
                                Current = totalParamlist(paramIndex).Current
                                ' For IE, a current value of "1:x" is inverted as in the grid
                                ' pass. Its limits come from lowval and highVal as computed there
                                ' for the last IE row, not from the standard item.
                                If LImitValuesListStandards.Item(standardIndex).Key(index).KeyName = "IE" Then
                                    If totalParamlist(paramIndex).Current IsNot Nothing Then
                                        If totalParamlist(paramIndex).Current.Contains(":") Then
                                            Current = CStr(1 / CDbl(totalParamlist(paramIndex).Current.Substring(totalParamlist(paramIndex).Current.IndexOfAny(CType(":", Char())) + 1, totalParamlist(paramIndex).Current.Length - totalParamlist(paramIndex).Current.IndexOf(":") - 1)))
                                        End If
                                    End If
                                    Low = lowval
                                    High = highVal
                                End If

                                ' Unlike the grid checks, both bounds are strict here: Low 10,
                                ' High 20 and Current 20 fails. Once merstatus is Fail, it stays
                                ' Fail through this stage, while resultStatus follows each check.
                                ' Grid rows are not touched, and AutomaticSnap is not raised.
                                If Current <> "*****" AndAlso Current <> "----" Then
                                    If (Low <> "" And High <> "") Then
                                        If (Convert.ToDouble(Low) < Convert.ToDouble(Current) And Convert.ToDouble(Current) < Convert.ToDouble(High)) Then
                                            resultStatus = EResultStatus.RS_Pass
                                            If merstatus <> EResultStatus.RS_Fail Then
                                                merstatus = EResultStatus.RS_Pass
                                            End If
                                            axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                                        Else
                                            merstatus = EResultStatus.RS_Fail
                                            resultStatus = EResultStatus.RS_Fail
                                            axxtgToolbarObj.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                                        End If
                                    ElseIf (Low <> "" And High = "") Then
                                        If (Convert.ToDouble(Low) < Convert.ToDouble(Current)) Then
                                            resultStatus = EResultStatus.RS_Pass
                                            If merstatus <> EResultStatus.RS_Fail Then
                                                merstatus = EResultStatus.RS_Pass
                                            End If
                                            axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                                        Else
                                            merstatus = EResultStatus.RS_Fail
                                            resultStatus = EResultStatus.RS_Fail
                                            axxtgToolbarObj.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                                        End If
                                    ElseIf (Low = "" And High <> "") Then
                                        If (Convert.ToDouble(Current) < Convert.ToDouble(High)) Then
                                            resultStatus = EResultStatus.RS_Pass
                                            If merstatus <> EResultStatus.RS_Fail Then
                                                merstatus = EResultStatus.RS_Pass
                                            End If
                                            axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                                        Else
                                            resultStatus = EResultStatus.RS_Fail
                                            merstatus = EResultStatus.RS_Fail
                                            axxtgToolbarObj.lblTestStatus.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20974::Test Failed")
                                        End If
                                    ElseIf (Low = "" And High = "") Then
                                        resultStatus = EResultStatus.RS_Pass
                                        If merstatus <> EResultStatus.RS_Fail Then
                                            merstatus = EResultStatus.RS_Pass
                                        End If
                                        axxtgToolbarObj.lblTestStatus.Text = "20973::Test Passed"
                                    End If
                                End If
                            End If
                        Next
                    End If
                Next
            Next
            ' Resetting once the counter reaches Int32.MaxValue keeps the next += 1 from
            ' overflowing.
            If (counterPopUp = Int32.MaxValue) Then
                counterPopUp = 0
            End If
        Catch objEx As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while Validating the limit values" & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while Validating the limit values" & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch objEx As Exception
            Common.LogClass.LogMessages(Me, "Exception while Validating the limit values" & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & objEx.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing while TestGuideScreen.StopCheck is True or no row is selected. The local min is
    ''' read from cell 6 (Max) and max from cell 4 (Min), and the two are passed in swapped
    ''' positions. As a result, the event's selectedMin receives the Min column and selectedMax the
    ''' Max column. Empty cells and the placeholders "*****" and "----" become empty strings.
    ''' </summary>
    Private Sub GrdTestResults_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdTestResults.SelectionChanged
        'To Display the Details for selected parameter.
        Dim selectedParameter As String
        Dim min As String
        Dim max As String
        If TestGuideScreen.StopCheck = False Then
            If GrdTestResults.SelectedRows.Count <> 0 Then
                selectedParameter = CType(GrdTestResults.SelectedRows(0).Cells(0).Value, String)
                min = String.Empty
                If (GrdTestResults.SelectedRows(0).Cells(6).Value IsNot Nothing) And (CStr(GrdTestResults.SelectedRows(0).Cells(6).Value) <> "*****") And (CStr(GrdTestResults.SelectedRows(0).Cells(6).Value) <> "----") Then
                    min = GrdTestResults.SelectedRows(0).Cells(6).Value.ToString
                End If

                max = String.Empty
                If (GrdTestResults.SelectedRows(0).Cells(4).Value IsNot Nothing) And (CStr(GrdTestResults.SelectedRows(0).Cells(4).Value) <> "*****") And (CStr(GrdTestResults.SelectedRows(0).Cells(4).Value) <> "----") Then
                    max = GrdTestResults.SelectedRows(0).Cells(4).Value.ToString
                End If
                'raise the event 
                RaiseEvent UpdateParamDetails(selectedParameter, max, min, startTestValue, endTestValue)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets Current, Min, Average and Max to "0" and empties the last cell, the Status column, in
    ''' every row. No rows are removed, so later incremental displays write into the same rows.
    ''' Setting, limit and unit cells keep their values.
    ''' </summary>
    Public Sub ClearGrid()
        Try
            Dim iCounter As Integer
            Me.GrdTestResults.Refresh()
            Common.PlugInConstants.StartUpdating = False
            For iCounter = 0 To GrdTestResults.Rows.Count - 1
                ' The cells are bound to text properties; Mono's grid stores a value without converting it.
                GrdTestResults.Rows(iCounter).Cells(2).Value = "0"
                GrdTestResults.Rows(iCounter).Cells(4).Value = "0"
                GrdTestResults.Rows(iCounter).Cells(5).Value = "0"
                GrdTestResults.Rows(iCounter).Cells(6).Value = "0"
                GrdTestResults.Rows(iCounter).Cells(GrdTestResults.Rows(iCounter).Cells.Count - 1).Value = Nothing
                GrdTestResults.InvalidateCell(2, iCounter)
                GrdTestResults.InvalidateCell(4, iCounter)
                GrdTestResults.InvalidateCell(5, iCounter)
                GrdTestResults.InvalidateCell(6, iCounter)
                GrdTestResults.Update()
            Next
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while ClearGrid", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogError("Exception while ClearGrid", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while ClearGrid", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' This method logs the exceptions which may occur during the result generation.
    ''' </summary>
    ''' <param name="text"></param>
    ''' <param name="exception"></param>
    ''' <remarks></remarks>
    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messageType As Common.EnumMessageType = Common.EnumMessageType.Error)
        ' Appends the stack trace directly after the text, with no separator, and sends both to
        ' the shared log. A failure while logging is traced and then rethrown to the caller.
        Try
            Dim errString As New StringBuilder
            errString.Append(text)
            errString.Append(exception)
            Common.LogClass.LogMessages(Me, errString.ToString, messageType)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub GrdTestResults_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdTestResults.Resize

        Try

            ' The width sums index result columns up to 10 and caption columns up to 5, which is
            ' why those column counts are checked. The spans match the ones in Initialize.
            If ((GrdTestResultsHeader.ColumnCount >= 6) And (GrdTestResults.ColumnCount >= 11)) Then 'Added because This event is calling externally even in running time which are not required.
                Me.GrdTestResultsHeader.Width = Me.GrdTestResults.Width
                Me.GrdTestResultsHeader.Columns(0).Width = Me.GrdTestResults.Columns(0).Width
                Me.GrdTestResultsHeader.Columns(1).Width = Me.GrdTestResults.Columns(1).Width
                Me.GrdTestResultsHeader.Columns(2).Width = Me.GrdTestResults.Columns(2).Width + Me.GrdTestResults.Columns(4).Width + Me.GrdTestResults.Columns(5).Width + Me.GrdTestResults.Columns(6).Width
                Me.GrdTestResultsHeader.Columns(3).Width = Me.GrdTestResults.Columns(7).Width + Me.GrdTestResults.Columns(8).Width
                Me.GrdTestResultsHeader.Columns(4).Width = Me.GrdTestResults.Columns(9).Width
                Me.GrdTestResultsHeader.Columns(5).Width = Me.GrdTestResults.Columns(10).Width
                Me.GrdTestResultsHeader.HorizontalScrollingOffset = Me.GrdTestResults.HorizontalScrollingOffset
                Me.GrdTestResultsHeader.Refresh()
            End If

        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while GrdTestResults_Resize", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Runtime.InteropServices.COMException
            LogError("Exception while GrdTestResults_Resize", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception while GrdTestResults_Resize", ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Raised after each failed row check in ValidateLimitValues and once more at the end of every
    ''' row there.
    ''' </summary>
    Public Event AutomaticSnap()
End Class

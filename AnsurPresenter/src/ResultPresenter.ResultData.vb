' Builds the printed result table, the service record and the saved XML for one test result, and
' restores that result from XML. The shared field resultStatus controls most paths. SetStatus sets
' it. CreateTableBody emits nothing when it is NA. CreateServiceRecord skips NONE and marks NA.
' Save writes measurements and plug-in data only for PASS or FAIL. The report header and column
' layout come from CreateTableFormat, and each row comes from one entry of parameterCalculationSet
' through CreateTableBody. Load reads the elements Save writes and needs parameterCalculationSet
' to already hold every saved measurement key.
Imports PlugInDTO
Imports PlugInView.Startup
Imports PlugInBO
Partial Public Class ResultPresenter

    Inherits AnsurWrapper.ResultData
#Region " Private Declarations "
    'Added For Test & Print Report
    'aded for MC


#End Region

#Region " Create Report "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' This Sub creates Table Format for report
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub CreateTableFormat(ByVal ansurReport As AnsurTypeLib.IAnsurReport, ByRef format As String, ByRef header As String)
        ' Fills the ByRef header and format strings for the report table. The header holds
        ' translated column titles, each wrapped in RTF italic-bold braces. The format holds
        ' column widths derived from the report's page width.
        Try
            Dim strParameter As String
            Dim strSetting As String
            Dim strCurrent As String
            Dim strMin As String
            Dim strAverage As String
            Dim strMax As String
            Dim strLow As String
            Dim strHigh As String
            Dim strUnit As String
            Dim strResult As String
            Dim iTableWidth As Integer
            ' Each column title is translated by the report under the "VTPlus" group, so the
            ' header follows the report language.
            strParameter = ansurReport.Translate("VTPlus", "20873::Parameters")
            strSetting = ansurReport.Translate("VTPlus", "20915::Settings")
            strCurrent = ansurReport.Translate("VTPlus", "20875::Current")
            strMin = ansurReport.Translate("VTPlus", "20867::Min")
            strAverage = ansurReport.Translate("VTPlus", "20868::Average")
            strMax = ansurReport.Translate("VTPlus", "20866::Max")
            strLow = ansurReport.Translate("VTPlus", "20876::Low")
            strHigh = ansurReport.Translate("VTPlus", "20877::High")
            strUnit = ansurReport.Translate("VTPlus", "234::Unit")
            strResult = ansurReport.Translate("VTPlus", "20878::P/F")
            'Table widt is 188 mm
            'Report margin=10mm
            'Remaining= 178mm=28 unit, Set of unit =11.2mm
            iTableWidth = (ansurReport.PageWidth(AnsurTypeLib.EAnsurReportTextStyle.TABLECOLUMN_1) - 1120) \ 10


            ' iTableWidth is the unit column width: the TABLECOLUMN_1 page width minus 1120,
            ' integer-divided by 10. For example, a page width of 2400 gives (2400 - 1120) \ 10 =
            ' 128. The parameter column then gets 256 and every other data column gets 128.
            If testElementId = Common.PlugInConstants.FullBreadthParameterTestId Or testElementId = Common.PlugInConstants.ContinuosFlowTestId Then
                ' Full breath and continuous flow tables get nine titled columns, including
                ' Settings. For any test id not matched here or below, header is never assigned
                ' and keeps the value the caller passed in.
                header = "|{\i\b " & strParameter & "}|{\i\b " & strSetting & "}|{\i\b " & strCurrent & "}|{\i\b " & strMin & "}|{\i\b " & strAverage & "}|{\i\b " & strMax & "}|{\i\b " & strHigh & "}|{\i\b " & strLow & "}|{\i\b " & strUnit & "};"
            ElseIf testElementId = Common.PlugInConstants.LeakTestId Then
                ' The leak test header omits Settings, so it carries eight titles.
                header = "|{\i\b " & strParameter & "}|{\i\b " & strCurrent & "}|{\i\b " & strMin & "}|{\i\b " & strAverage & "}|{\i\b " & strMax & "}|{\i\b " & strHigh & "}|{\i\b " & strLow & "}|{\i\b " & strUnit & "};"
            End If
            ' Declares nine data columns, the same for every test type. The first is twice
            ' iTableWidth and the other eight are iTableWidth each, separated by |.
            format = "|<" & CStr(iTableWidth * 2) & "|^+" & CStr(iTableWidth) & "|>+" & CStr(iTableWidth) & "|>+" & CStr(iTableWidth) & "|>+" & CStr(iTableWidth) & "|>+" & CStr(iTableWidth) & "|>+" & CStr(iTableWidth) & "|>+" & CStr(iTableWidth) & "|^+!" & CStr(iTableWidth)
            ' Adds a fixed 560-wide column before and after the data columns and ends with ";",
            ' giving eleven columns. With the 128 example, the data columns span 256 + 8 × 128 =
            ' 1280.
            format = "<+" & CStr(560) & format & "|<+" & CStr(560) & ";"
        Catch ex As Common.GasFlowAnalyzerException

            ' Logs the stack trace, then a bare Throw rethrows so the caller still gets the
            ' original exception and stack. The three handlers differ only in the type they match,
            ' and the other methods below repeat this pattern.
            LogError("Exception when printing the Test Result.", ex.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when printing the Test Result.", excep.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch exception As Exception

            LogError("Exception when printing the Test Result.", exception.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' This sub Creates Table Body.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Function CreateTableBody(ByVal ansurReportObject As AnsurTypeLib.IAnsurReport, ByVal itsSetup As AnsurTypeLib.ITestSetup) As String
        ' Joins the report body text of every calculation, in collection order, into one string.
        ' It returns an empty string when the report object is Nothing or the status is NA.
        Try
            Dim strinformation As String = ""
            Dim copyingString As String = ""
            Dim testNoneIndex As Integer
            '****Checking for tha availability of classes made****** 
            If Not (ansurReportObject Is Nothing) And resultStatus <> AnsurTypeLib.EResultStatus.RESULT_STATUS_NA Then
                ' parameterCalculationSet is indexed from 1 to Count here, as in every loop over
                ' it in this file.
                For iRow As Integer = 1 To parameterCalculationSet.Count
                    If testElementId = Common.PlugInConstants.LeakTestId Then
                        ' IsLeakTest is a shared flag set before each row is rendered. It keeps
                        ' its last value after the loop ends.
                        Graph.BEParameterList.IsLeakTest = True
                        copyingString = parameterCalculationSet(iRow).CreateReportBody(ansurReportObject)
                        If Not copyingString Is Nothing Then
                            ' Looks for the translated "None" text in the row. IndexOf finds only
                            ' the first occurrence, so at most one is removed.
                            testNoneIndex = copyingString.IndexOf(commonclassobject.LanguageSet.Translate("VTPlus", "20211::None")) 'String position 
                            If (testNoneIndex >= 0) Then
                                ' Removes the None text plus the one character after it. For
                                ' example, a four-letter translation found at index 10 drops the
                                ' five characters at positions 10 through 14.
                                strinformation = strinformation & copyingString.Remove(testNoneIndex, commonclassobject.LanguageSet.Translate("VTPlus", "20211::None").Length + 1)
                            Else
                                ' When no None text is found, the row is rendered by a second
                                ' CreateReportBody call rather than reusing copyingString. A row
                                ' whose first render returned Nothing adds nothing.
                                strinformation = strinformation & parameterCalculationSet(iRow).CreateReportBody(ansurReportObject)
                            End If
                        End If
                    Else
                        Graph.BEParameterList.IsLeakTest = False
                        ' Rows of other test types are appended unchanged.
                        strinformation = strinformation & parameterCalculationSet(iRow).CreateReportBody(ansurReportObject)
                    End If
                Next
            End If

            Return strinformation

        Catch ex As Common.GasFlowAnalyzerException

            LogError("Exception when printing the Test Result.", ex.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when printing the Test Result.", excep.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch exception As Exception

            LogError("Exception when printing the Test Result.", exception.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Function
#End Region

#Region "Save and Recreate"
    '*******************************************************
    ' PUBLIC
    '
    ' NAME      CreateServiceRecord
    '
    ' PURPOSE   Create Service Record Data
    '
    '*******************************************************
    Public Sub CreateServiceRecord(ByVal elementFilter As AnsurTypeLib.IElementFilter)
        Dim intmen As Integer
        Dim strStatus As String
        Dim strReading As String
        Dim strSRReading As String
        Try
            strReading = ""
            strStatus = ""
            strSRReading = ""
            ' Work happens only when the readings bit is set in ServiceRecordOptions. The And here
            ' is a bitwise mask test, and any nonzero result counts as True. Otherwise
            ' serviceRecordObject is left as it was.
            If elementFilter.ServiceRecordOptions And AnsurTypeLib.EServiceRecordOption.SERVICE_RECORD_OPTION_READINGS Then
                ' A NONE status also leaves any existing service record untouched.
                If resultStatus <> AnsurTypeLib.EResultStatus.RESULT_STATUS_NONE Then
                    If resultStatus <> AnsurTypeLib.EResultStatus.RESULT_STATUS_NA Then
                        If Not parameterCalculationSet Is Nothing Then
                            For intmen = 1 To parameterCalculationSet.Count
                                ' Status becomes "F" once any calculation has failed and is never
                                ' reset inside the loop. If none failed, it stays empty.
                                If (parameterCalculationSet(intmen).Status = AnsurTypeLib.EResultStatus.RESULT_STATUS_FAIL) Then
                                    strStatus = "F"
                                End If
                                ' Each non-empty value is appended with a leading slash. For
                                ' example, values 12.5, empty and 3 give "/12.5/3", because Len of
                                ' an empty string is 0 and converts to False.
                                strReading = CStr(parameterCalculationSet(intmen).value)
                                If Len(strReading) Then
                                    strSRReading = strSRReading & "/" & strReading
                                End If
                            Next
                        End If
                    Else
                        ' For NA the readings string stays empty.
                        strStatus = "NA"
                    End If
                    ' A new record replaces any earlier one on every qualifying call. When
                    ' parameterCalculationSet is Nothing, both the status and the readings passed
                    ' in are empty.
                    serviceRecordObject = New ansurCore.CServiceRecord
                    serviceRecordObject.Initialize(elementFilter, strStatus, strSRReading)
                End If
            End If

        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when getting the service record Data.", excep.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch exception As Exception

            LogError("Exception when getting the service record Data.", exception.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub
#End Region

#Region "ITestSetup Methods"

    '*****Function to set the test element status********
    Public Sub SetStatus(ByVal objStatus As AnsurTypeLib.EResultStatus)

        Try

            ' The stored status is what Status, CreateTableBody, CreateServiceRecord and Save
            ' read.
            resultStatus = objStatus

            If resultStatus = AnsurTypeLib.EResultStatus.RESULT_STATUS_NA Then
                ' An NA status also clears the snapshots held in snapShotsObj.
                snapShotsObj.Clear()
            End If

        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when setting the result status.", excep.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch exception As Exception

            LogError("Exception when setting the result status.", exception.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        End Try

    End Sub

#End Region
#Region "Properties"
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Returns number of parameters in a Measurement Calculation Table.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Overrides ReadOnly Property MeasurementCount() As Integer
        Get
            ' Counts the same collection that the report, service record and Save loops walk.
            Return parameterCalculationSet.Count
        End Get
    End Property
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Returns MTI Id.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Overrides ReadOnly Property MTIID() As Integer
        Get
            ' Returns instrumentId, a different field from LocalMtiId, which Save and Load write
            ' and read.
            Return instrumentId
        End Get
    End Property


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Returns true or false depending on whether the test has dialogs to display.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Overrides ReadOnly Property HasDialog() As Boolean
        Get
            ' Always reports that a dialog exists. CreateDialog supplies it.
            Return True
        End Get
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Returns service record object.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Overrides ReadOnly Property ServiceRecord() As AnsurTypeLib.IServiceRecord
        Get
            ' This is Nothing until CreateServiceRecord builds a record or Load reads a
            ' ServiceRecord element. Save skips it while it is Nothing.
            Return serviceRecordObject
        End Get

    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Returns The status of the test element.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Overrides ReadOnly Property Status() As AnsurTypeLib.EResultStatus
        Get
            Return resultStatus
        End Get
    End Property
#End Region
#Region "Methods"
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Creates an instance of result's dialog object
    ''' </summary>
    ''' <returns>Returns the calibration dialog object</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Overrides Function CreateDialog() As AnsurTypeLib.IDialog
        ' Both branches below do the same work. Every call builds a fresh ResultView, drops this
        ' field's reference to any earlier view, and returns the new one.
        Try
            If resultViewObj Is Nothing = True Then
                resultViewObj = New PlugInView.ResultView
                ' The view is set as its own CustomControl and receives this presenter through
                ' Initialize1 before its test id is assigned.
                resultViewObj.CustomControl = resultViewObj
                resultViewObj.StackValueDisplay = StackedValueDisplay
                resultViewObj.Initialize1(Me)
                ' Turning bCommentVisible on is what lets get_Comment return the stored comment,
                ' and therefore lets Save write a Comment element.
                bCommentVisible = True
                resultViewObj.TestElementID = TestId
                ' limitAppliedValue is shared. The full breath settings are checked first, and the
                ' leak settings only when no full breath object exists. A LimitsApply value of 1
                ' sets the translated "Average Value" text and any other value clears it. With
                ' neither object present, it keeps its previous value.
                If Not (configurationData.FullBreathObject Is Nothing) Then
                    If Convert.ToInt32(configurationData.FullBreathObject.ParameterSetting.LimitsApply.Value) = 1 Then
                        Common.PlugInConstants.limitAppliedValue = commonclassobject.LanguageSet.Translate("VTPlus", "20565::Average Value")
                    Else
                        Common.PlugInConstants.limitAppliedValue = ""

                    End If
                ElseIf Not (configurationData.LeakTestObject Is Nothing) Then
                    If configurationData.LeakTestObject.ParameterSetting.LimitsApply.Value = 1 Then
                        Common.PlugInConstants.limitAppliedValue = commonclassobject.LanguageSet.Translate("VTPlus", "20565::Average Value")
                    Else
                        Common.PlugInConstants.limitAppliedValue = ""
                    End If
                End If

            Else
                resultViewObj = Nothing
                resultViewObj = New PlugInView.ResultView
                resultViewObj.CustomControl = resultViewObj
                resultViewObj.StackValueDisplay = StackedValueDisplay
                resultViewObj.Initialize1(Me)
                bCommentVisible = True 'AMC
                resultViewObj.TestElementID = TestId
                If Not (configurationData.FullBreathObject Is Nothing) Then
                    If Convert.ToInt32(configurationData.FullBreathObject.ParameterSetting.LimitsApply.Value) = 1 Then
                        Common.PlugInConstants.limitAppliedValue = commonclassobject.LanguageSet.Translate("VTPlus", "20565::Average Value")
                    Else
                        Common.PlugInConstants.limitAppliedValue = ""
                    End If

                ElseIf Not (configurationData.LeakTestObject Is Nothing) Then
                    If configurationData.LeakTestObject.ParameterSetting.LimitsApply.Value = 1 Then
                        Common.PlugInConstants.limitAppliedValue = commonclassobject.LanguageSet.Translate("VTPlus", "20565::Average Value")
                    Else
                        Common.PlugInConstants.limitAppliedValue = ""
                    End If
                End If
            End If

            Return resultViewObj
        Catch ex As Common.GasFlowAnalyzerException

            LogError("Exception when creating the dialog.", ex.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when creating the dialog.", excep.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch exception As Exception

            LogError("Exception when creating the dialog.", exception.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Function
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Returns comment text to be displayed on the result dialog.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Overrides Function get_Comment() As String
        Try
            ' Returns Nothing while bCommentVisible is False; CreateDialog switches it on. Save
            ' then writes no Comment element, because Len of Nothing is 0.
            If bCommentVisible = True Then 'AMC flag added
                Return commentValue
            Else
                Return Nothing
            End If
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Error when updating the comments.", excep.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch exception As Exception

            LogError("Error when updating the comments.", exception.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Function


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Gets a measurement Value Object to the calculation table
    ''' </summary>
    ''' <param name="vKey">Gets the Object</param>
    ''' <returns>Returns Measurement Value Collection Object</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Overrides Function get_Measurement(ByVal vKey As Object) As AnsurTypeLib.IMeasurement
        Try
            ' Before returning the item, this clears the two auto-advance flags and PreviousClick
            ' and sets testsummaryFlag. This shared state changes on every call, even though the
            ' method reads like a getter.
            PlugInView.TestGuideScreen.autoAdv = False
            PlugInView.TestGuideScreen.AutoAdvanceTag = False
            'Setting this flag to false so that no test should go to result screen
            'Its being used in property get panel
            TestElementPresenter.PreviousClick = False
            Common.PlugInConstants.testsummaryFlag = True
            ' vKey may be a position or a key. Save looks items up by number, and Load looks them
            ' up by the Key attribute text.
            Return parameterCalculationSet.Item(vKey)

        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when getting the measurement values.", excep.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch exception As Exception

            LogError("Exception when getting the measurement values.", exception.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Function
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' This Method will save the result to Xml file
    ''' </summary>
    ''' <param name="ixdOwner">Gets the the XML document</param>
    ''' <returns> Returns the result element</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Overrides Function Save(ByVal ixdOwner As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim gmobjXML As ansurCore.GMetronXML
        Dim ianItem As Integer
        Dim ixeCurrent As AnsurTypeLib.IXmlElement
        Dim ixePlugIn As AnsurTypeLib.IXmlElement
        Dim ixeResult As AnsurTypeLib.IXmlElement
        Dim ixeSettings As AnsurTypeLib.IXmlElement
        Try


            gmobjXML = New ansurCore.GMetronXMLClass

            ' ResultItem is the root element that Load later receives. If it cannot be created, a
            ' GasFlowAnalyzerException is thrown, then logged and rethrown below.
            ixeResult = ixdOwner.createElement("ResultItem")
            If ixeResult Is Nothing = True Then
                Throw New Common.GasFlowAnalyzerException("Invalid XML tag present.")
            End If
            ' Stamps the running application's product version on the result.
            ixeResult.setAttribute("Version", System.Windows.Forms.Application.ProductVersion)

            ' MTI is written only when nonzero, so loading a result saved with 0 leaves LocalMtiId
            ' unchanged.
            If LocalMtiId <> 0 Then
                ixeResult.setAttribute("MTI", LocalMtiId.ToString)
            End If
            ' The status is written by XmlSaveStatus with an empty failed-standard text. Load
            ' reads it back through XmlLoadStatus.
            ixeCurrent = gmobjXML.XmlSaveStatus(ixdOwner, resultStatus, "")
            If Not ixeCurrent Is Nothing Then
                ixeResult.appendChild(ixeCurrent)
            End If
            'AmcSettings 
            ixeSettings = ixdOwner.createElement("Settings")
            ' Settings holds four attributes that Load copies back into the same fields.
            ixeSettings.setAttribute("Duration", DurationValue)
            ixeSettings.setAttribute("StartTime", StartTime)
            ixeSettings.setAttribute("ProcedureStartTime", procedureStartTime)
            ixeSettings.setAttribute("ProcedureEndTime", procedureEndTime)
            If Not ixeSettings Is Nothing Then
                ixeResult.appendChild(ixeSettings)
            End If
            ' A Comment element is written only when get_Comment returns non-empty text, which
            ' requires bCommentVisible.
            If Len(get_Comment()) Then
                ixeResult.AppendTextElement("Comment", get_Comment())
            End If

            ' The service record saves itself and is attached only if it produced an element.
            If Not ServiceRecord Is Nothing Then
                ixeCurrent = ServiceRecord.Save(ixdOwner)
                If Not ixeCurrent Is Nothing Then
                    ixeResult.appendChild(ixeCurrent)
                End If
            End If

            ' Measurements and plug-in data are saved only for PASS or FAIL. Other statuses keep
            ' only the status, settings, comment and service record.
            If resultStatus = AnsurTypeLib.EResultStatus.RESULT_STATUS_PASS Or resultStatus = AnsurTypeLib.EResultStatus.RESULT_STATUS_FAIL Then
                If Not parameterCalculationSet Is Nothing Then
                    '***********************************************************************************
                    ' Here we want to save the attributes of the measurment that are relevant                   
                    ' for the simulator
                    ' In the MeasurementValue.Save there is no info of the original name of the
                    ' Paramenter and of the item it belongs
                    '***********************************************************************************
                    For ianItem = 1 To parameterCalculationSet.Count
                        ' Each measurement element goes directly under ResultItem. Load matches
                        ' such elements to calculations by their Key attribute.
                        ixeCurrent = parameterCalculationSet.Item(ianItem).Save(ixdOwner)
                        If Not ixeCurrent Is Nothing Then
                            ixeResult.appendChild(ixeCurrent)
                        End If
                    Next
                End If
                ' PlugInData carries the VTPlus plug-in name and gathers trends, snapshots and
                ' recordings.
                ixePlugIn = ixdOwner.createElement("PlugInData")
                If Not ixePlugIn Is Nothing Then
                    ixePlugIn.setAttribute("PlugIn", "VTPlus")
                End If
                ixeCurrent = trendData.Save(ixdOwner)
                If Not ixeCurrent Is Nothing Then
                    ixePlugIn.appendChild(ixeCurrent)
                End If
                ixeCurrent = snapShotsObj.Save(ixdOwner)
                If Not ixeCurrent Is Nothing Then
                    ixePlugIn.appendChild(ixeCurrent)
                End If
                ixeCurrent = RecordOptionObj.Save(ixdOwner)
                If Not ixeCurrent Is Nothing Then
                    ixePlugIn.appendChild(ixeCurrent)
                End If
                ' PlugInData is attached only if at least one of its parts produced an element.
                If ixePlugIn.hasChildNodes Then
                    ixeResult.appendChild(ixePlugIn)
                End If
            End If

            ' Assigning to the function name returns ixeResult.
            Save = ixeResult


        Catch ex As Common.GasFlowAnalyzerException

            LogError("Exception when saving the template.", ex.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when saving the template.", excep.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch exception As Exception

            LogError("Exception when saving the template.", exception.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' This Method will load the result from the element Save wrote, or the measurements of
    ''' downloaded data
    ''' </summary>
    ''' <param name="ixeIn">The result element</param>
    ''' <param name="iprLog">The host's progress object</param>
    ''' -----------------------------------------------------------------------------
    Public Overrides Sub Load(ByVal ixeIn As AnsurTypeLib.IXmlElement, ByVal iprLog As AnsurTypeLib.IProgress)
        Dim gmobjXML As ansurCore.GMetronXML
        Dim ianItem, iplItem As Integer
        Dim ixeCurrent As AnsurTypeLib.IXmlElement
        Dim ixePlugIn As AnsurTypeLib.IXmlElement
        Dim failedStandard As String = ""
        Try
            gmobjXML = New ansurCore.GMetronXMLClass
            ' MTI is optional, and when it is absent LocalMtiId keeps its current value. CLng
            ' parses the attribute text and throws on text that is not numeric.
            If Not ixeIn.getAttribute("MTI") Is Nothing Then
                LocalMtiId = CLng(ixeIn.getAttribute("MTI"))
            End If
            ' Children are handled by tag name, not position, and unrecognised tags are skipped.
            ' The order of elements in the file therefore does not matter.
            For ianItem = 0 To ixeIn.childNodes.length - 1
                ixeCurrent = ixeIn.childNodes.item(ianItem)
                Select Case ixeCurrent.tagName
                    Case "Status"
                        ' XmlLoadStatus writes the loaded status straight into resultStatus.
                        gmobjXML.XmlLoadStatus(ixeCurrent, resultStatus, failedStandard)
                    Case "Settings"
                        ' Restores the four Settings attributes that Save wrote.
                        DurationValue = ixeCurrent.getAttribute("Duration")
                        StartTime = ixeCurrent.getAttribute("StartTime")
                        procedureStartTime = ixeCurrent.getAttribute("ProcedureStartTime")
                        procedureEndTime = ixeCurrent.getAttribute("ProcedureEndTime")
                    Case "Comment"
                        ' set_Comment stores the text, but get_Comment returns it only while
                        ' bCommentVisible is True.
                        set_Comment(ixeCurrent.Text)
                    Case "ServiceRecord"
                        ' A fresh service record replaces any current one and loads itself from
                        ' the element.
                        serviceRecordObject = New ansurCore.CServiceRecord
                        serviceRecordObject.Load(ixeCurrent, iprLog)
                    Case "Measurement"
                        ' The Key attribute selects an existing calculation, which then loads its
                        ' own values. The collection must already hold every saved key before Load
                        ' runs.
                        parameterCalculationSet.Item(ixeCurrent.getAttribute("Key")).Load(ixeCurrent, iprLog)
                    Case "PlugInData"
                        ' Trends, snapshots and recordings each load against ParamsList, so
                        ' ParamsList must be filled first. Other child tags are ignored.
                        For iplItem = 0 To ixeCurrent.childNodes.length - 1
                            ixePlugIn = ixeCurrent.childNodes.item(iplItem)
                            Select Case ixePlugIn.tagName
                                Case "Trends"
                                    trendData.Load(ixePlugIn, ParamsList, Nothing)
                                Case "Snapshots"
                                    snapShotsObj.Load(ixePlugIn, ParamsList)
                                Case "Recordings"
                                    RecordOptionObj.Load(ixePlugIn, ParamsList)
                            End Select
                        Next
                End Select
            Next

        Catch ex As Common.GasFlowAnalyzerException

            LogError("Exception when loading XML file.", ex.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when loading XML file.", excep.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        Catch exception As Exception

            LogError("Exception when loading XML file.", exception.StackTrace, Common.EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

#End Region

End Class

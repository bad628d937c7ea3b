' Refreshes the pass/fail state and values of this result's parameter calculations from limit
' standards and test-guide rows, resets them when the port configuration does not apply, and
' writes the result into a report as a fixed sequence of tables. UpdateStatus and UpdateNAStatus
' both write to the shared one-based parameterCalculationSet and read resultStatus, so PrintReport
' shows whatever they last stored. PrintReport has Create* helpers fill format strings through
' ByRef arguments and passes them to AddTable, leaving out the measurement tables when
' resultStatus marks a non-applicable port configuration. Two private lookups turn the configured
' gas type and port selection into display names, chosen by bIsVT305 and TestId. Each method logs
' and rethrows any exception.
Imports AnsurPresenter.ViewFactory
Imports AnsurTypeLib
Imports AnsurWrapper
Imports Common
Imports Common.Enumerations
Imports Graph
Imports PlugInDTO
Imports PlugInView
Imports PlugInBO
Imports PlugInPresenter

Partial Public Class ResultPresenter
    Inherits ResultData

#Region "Variables"

#End Region

#Region "Public Functions"

    ''' <summary>
    ''' Works in two passes over parameterCalculationSet. First, each changed parameter is checked
    ''' against the standards. Then each test-guide row, indexed from 0, is matched to a parameter
    ''' whose Key equals the row's KeyName, and the row's limits, values, setting and status are
    ''' copied across. Nothing happens to the parameters when parameterCalculationSet is Nothing. If
    ''' the set exists, testGuideObject must not be Nothing, because its Count is read and the
    ''' resulting exception would be logged and rethrown.
    ''' </summary>
    Public Sub UpdateStatus(ByRef limitDataObject As AnsurTypeLib.ILimitData, ByRef standardCollection As AnsurTypeLib.IStandardColl, _
                   ByVal testGuideObject As List(Of TestGuideResults), ByVal stackedDisplay As Boolean)
        Try
            Dim standardCollectionObject As AnsurTypeLib.IStandardColl

            Dim targetIndex As Integer
            Dim targetResultIndex As Integer

            ' An unknown overall status is promoted to success before any parameter is examined. A
            ' status that is already set, such as failed, is left as it is.
            If (Me.resultStatus = AnsurTypeLib.EResultStatus.ersUnknown) Then
                Me.resultStatus = AnsurTypeLib.EResultStatus.ranSuccess
            End If

            ' Stored before the Nothing check, so the stacked display choice is kept even when
            ' there are no parameters to update.
            Me.StackedValueDisplay = stackedDisplay
            If (Not parameterCalculationSet Is Nothing) Then
                ' The loop runs from 1 to Count, so the collection is one-based; with a Count of 0
                ' the body never runs.
                For ParaIndex As Integer = 1 To parameterCalculationSet.Count
                    ' Only parameters flagged HasChanged are re-evaluated against the standards;
                    ' unchanged ones keep the status they already had.
                    If parameterCalculationSet.Item(ParaIndex).HasChanged Then
                        ' A Nothing result is treated as passing, and any other result as failing.
                        ' Example: a parameter for which a collection is returned gets ranFailed
                        ' here.
                        standardCollectionObject = limitDataObject.FindFailedStandards(parameterCalculationSet.Item(ParaIndex), standardCollection)
                        If (standardCollectionObject Is Nothing) Then
                            parameterCalculationSet.Item(ParaIndex).SetStatus(AnsurTypeLib.EResultStatus.ranSuccess)
                        Else
                            parameterCalculationSet.Item(ParaIndex).SetStatus(AnsurTypeLib.EResultStatus.ranFailed)
                            ' This method never sets mersStatus back to success, so one failing
                            ' parameter keeps it failed for the rest of the call.
                            mersStatus = AnsurTypeLib.EResultStatus.ranFailed
                        End If
                    End If
                Next

                ' Every guide row is compared with every parameter, so the work grows with rows
                ' times parameters. A row whose KeyName matches no Key is ignored. When several
                ' rows share a key, the later row's values overwrite the earlier ones.
                For targetIndex = 0 To testGuideObject.Count - 1
                    For targetResultIndex = 1 To parameterCalculationSet.Count
                        If testGuideObject.Item(targetIndex).KeyName = "MV" Then
                        End If
                        If (testGuideObject.Item(targetIndex).KeyName = parameterCalculationSet.Item(targetResultIndex).Key) Then

                            ' An empty Low or High leaves the parameter's existing limit in place,
                            ' so a row can change one limit without clearing the other. In VB,
                            ' Nothing compares equal to "", so a Nothing limit is skipped the same
                            ' way. Example: Low "" and High "20" changes only HighLimitValue, to
                            ' "20".
                            If Not (testGuideObject.Item(targetIndex).Low = "") Then
                                parameterCalculationSet.Item(targetResultIndex).LowLimitValue = testGuideObject.Item(targetIndex).Low
                            End If
                            If Not (testGuideObject.Item(targetIndex).High = "") Then
                                parameterCalculationSet.Item(targetResultIndex).HighLimitValue = testGuideObject.Item(targetIndex).High
                            End If
                            ' Current is handled in three cases. The placeholder texts "*****" and
                            ' "----" are copied verbatim, Nothing becomes 0, and any other text is
                            ' assigned as given. Because Nothing equals "" in VB string
                            ' comparison, a Nothing Current passes both placeholder tests and
                            ' reaches the Nothing check.
                            If Not (testGuideObject.Item(targetIndex).Current = "*****") And Not (testGuideObject.Item(targetIndex).Current = "----") Then
                                If (testGuideObject.Item(targetIndex).Current Is Nothing) Then
                                    parameterCalculationSet.Item(targetResultIndex).DisplayedValue = 0
                                Else
                                    If testGuideObject.Item(targetIndex).Current.Contains(":") Then
                                        parameterCalculationSet.Item(targetResultIndex).DisplayedValue = testGuideObject.Item(targetIndex).Current
                                    Else
                                        parameterCalculationSet.Item(targetResultIndex).DisplayedValue = testGuideObject.Item(targetIndex).Current
                                    End If
                                End If
                            ElseIf testGuideObject.Item(targetIndex).Current = "*****" Then
                                parameterCalculationSet.Item(targetResultIndex).DisplayedValue = "*****"
                            ElseIf testGuideObject.Item(targetIndex).Current = "----" Then
                                parameterCalculationSet.Item(targetResultIndex).DisplayedValue = "----"
                            End If
                            ' The same Current value is passed to SetCurrentValue under the same
                            ' three-way rule. Example: Current "12.5" sets DisplayedValue, the
                            ' current value and, further down, LastValue all to "12.5"; Current
                            ' "----" sets all three to "----".
                            If Not (testGuideObject.Item(targetIndex).Current = "*****") And Not (testGuideObject.Item(targetIndex).Current = "----") Then
                                If (testGuideObject.Item(targetIndex).Current Is Nothing) Then
                                    parameterCalculationSet.Item(targetResultIndex).SetCurrentValue(0)
                                Else
                                    If testGuideObject.Item(targetIndex).Current.Contains(":") Then
                                        parameterCalculationSet.Item(targetResultIndex).SetCurrentValue(testGuideObject.Item(targetIndex).Current)
                                    Else
                                        parameterCalculationSet.Item(targetResultIndex).SetCurrentValue(testGuideObject.Item(targetIndex).Current)
                                    End If
                                End If
                            ElseIf testGuideObject.Item(targetIndex).Current = "*****" Then
                                parameterCalculationSet.Item(targetResultIndex).SetCurrentValue("*****")
                            ElseIf testGuideObject.Item(targetIndex).Current = "----" Then
                                parameterCalculationSet.Item(targetResultIndex).SetCurrentValue("----")
                            End If

                            ' Min follows the same rule as Current: placeholders are copied as
                            ' they are, Nothing becomes 0, and other text is passed through. Max
                            ' and Average below work the same way.
                            If Not (testGuideObject.Item(targetIndex).Min = "*****") And Not (testGuideObject.Item(targetIndex).Min = "----") Then
                                If (testGuideObject.Item(targetIndex).Min Is Nothing) Then
                                    parameterCalculationSet.Item(targetResultIndex).SetMinimumValue(0)

                                Else
                                    If testGuideObject.Item(targetIndex).Min.Contains(":") Then
                                        parameterCalculationSet.Item(targetResultIndex).SetMinimumValue(testGuideObject.Item(targetIndex).Min)
                                    Else
                                        parameterCalculationSet.Item(targetResultIndex).SetMinimumValue(testGuideObject.Item(targetIndex).Min)
                                    End If
                                End If
                            ElseIf testGuideObject.Item(targetIndex).Min = "*****" Then
                                parameterCalculationSet.Item(targetResultIndex).SetMinimumValue("*****")
                            ElseIf testGuideObject.Item(targetIndex).Min = "----" Then
                                parameterCalculationSet.Item(targetResultIndex).SetMinimumValue("----")
                            End If

                            ' Max uses the placeholder, Nothing and text cases described for Min,
                            ' via SetMaximumValue.
                            If Not (testGuideObject.Item(targetIndex).Max = "*****") And Not (testGuideObject.Item(targetIndex).Max = "----") Then
                                If (testGuideObject.Item(targetIndex).Max Is Nothing) Then
                                    parameterCalculationSet.Item(targetResultIndex).SetMaximumValue(0)
                                Else

                                    If testGuideObject.Item(targetIndex).Max.Contains(":") Then
                                        parameterCalculationSet.Item(targetResultIndex).SetMaximumValue(testGuideObject.Item(targetIndex).Max)
                                    Else
                                        parameterCalculationSet.Item(targetResultIndex).SetMaximumValue(testGuideObject.Item(targetIndex).Max)
                                    End If
                                End If

                            ElseIf testGuideObject.Item(targetIndex).Max = "*****" Then
                                parameterCalculationSet.Item(targetResultIndex).SetMaximumValue("*****")
                            ElseIf testGuideObject.Item(targetIndex).Max = "----" Then
                                parameterCalculationSet.Item(targetResultIndex).SetMaximumValue("----")
                            End If
                            ' Average uses the same rule via SetAverageValue. A Nothing Average
                            ' therefore stores 0, not an empty value.
                            If Not (testGuideObject.Item(targetIndex).Average = "*****") And Not (testGuideObject.Item(targetIndex).Average = "----") Then
                                If (testGuideObject.Item(targetIndex).Average Is Nothing) Then
                                    parameterCalculationSet.Item(targetResultIndex).SetAverageValue(0)
                                Else
                                    If testGuideObject.Item(targetIndex).Average.Contains(":") Then
                                        parameterCalculationSet.Item(targetResultIndex).SetAverageValue(testGuideObject.Item(targetIndex).Average)
                                    Else
                                        parameterCalculationSet.Item(targetResultIndex).SetAverageValue(testGuideObject.Item(targetIndex).Average)
                                    End If
                                End If
                            ElseIf testGuideObject.Item(targetIndex).Average = "*****" Then
                                parameterCalculationSet.Item(targetResultIndex).SetAverageValue("*****")
                            ElseIf testGuideObject.Item(targetIndex).Average = "----" Then
                                parameterCalculationSet.Item(targetResultIndex).SetAverageValue("----")
                            End If
                            ' LastValue mirrors Current under the same rule. After a matched row,
                            ' DisplayedValue, the current value and LastValue all hold the same
                            ' input.
                            If Not (testGuideObject.Item(targetIndex).Current = "*****") And Not (testGuideObject.Item(targetIndex).Current = "----") Then
                                If (testGuideObject.Item(targetIndex).Current Is Nothing) Then
                                    parameterCalculationSet.Item(targetResultIndex).LastValue = 0
                                Else
                                    If testGuideObject.Item(targetIndex).Current.Contains(":") Then
                                        parameterCalculationSet.Item(targetResultIndex).LastValue = testGuideObject.Item(targetIndex).Current
                                    Else
                                        parameterCalculationSet.Item(targetResultIndex).LastValue = testGuideObject.Item(targetIndex).Current
                                    End If
                                End If

                            ElseIf testGuideObject.Item(targetIndex).Current = "*****" Then
                                parameterCalculationSet.Item(targetResultIndex).LastValue = "*****"
                            ElseIf testGuideObject.Item(targetIndex).Current = "----" Then
                                parameterCalculationSet.Item(targetResultIndex).LastValue = "----"
                            End If
                            ' Setting is compared with the translated "None" text from the VTPlus
                            ' language set, so the comparison follows the active language. When
                            ' Setting differs, both the setting value and its string form are
                            ' updated. When it equals the translated text, only the string form
                            ' changes and the previous setting value stays.
                            If testGuideObject.Item(targetIndex).Setting <> commonclassobject.LanguageSet.Translate("VTPlus", "20211::None") Then
                                parameterCalculationSet.Item(targetResultIndex).SetSettingValue(testGuideObject.Item(targetIndex).Setting)
                                parameterCalculationSet.Item(targetResultIndex).SetStringSettingValue(testGuideObject.Item(targetIndex).Setting)
                            Else
                                parameterCalculationSet.Item(targetResultIndex).SetStringSettingValue(testGuideObject.Item(targetIndex).Setting)
                            End If
                            ' Status is applied only when it equals the translated Pass or Fail
                            ' text; any other text, or Nothing, leaves the status from the first
                            ' pass. Because this runs after that pass, a guide verdict overrides
                            ' the standards check for matched parameters, but it does not change
                            ' mersStatus.
                            If testGuideObject.Item(targetIndex).Status IsNot Nothing Then
                                If testGuideObject.Item(targetIndex).Status = commonclassobject.LanguageSet.Translate("VTPlus", "20342::Pass") Then
                                    parameterCalculationSet.Item(targetResultIndex).SetStatus(AnsurTypeLib.EResultStatus.ranSuccess)
                                ElseIf testGuideObject.Item(targetIndex).Status = commonclassobject.LanguageSet.Translate("VTPlus", "20343::Fail") Then
                                    parameterCalculationSet.Item(targetResultIndex).SetStatus(AnsurTypeLib.EResultStatus.ranFailed)
                                End If
                            End If
                        End If
                    Next
                Next

            End If


        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            ' Each handler logs the stack trace with the same message and rethrows with a bare
            ' Throw, which keeps the original exception and stack. The three catches differ only
            ' in the exception type they name.
            LogError("Exception when updating the status of the Test Result data.", exGasFlowAnalyzer.StackTrace, EnumMessageType.Error)
            Throw
        Catch exCom As Runtime.InteropServices.COMException
            LogError("Exception when updating the status of the Test Result data.", exCom.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when updating the status of the Test Result data.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Marks every parameter not applicable and clears its values when resultStatus is
    ''' ranNonApplicablePortConfiguration; any other status leaves the set untouched. The current
    ''' value is set to Nothing, and last, maximum, minimum, setting and average are set to 0. It
    ''' expects parameterCalculationSet to exist, since Count is read without a Nothing check.
    ''' </summary>
    Public Sub UpdateNAStatus()
        Try

            If Me.resultStatus = AnsurTypeLib.EResultStatus.ranNonApplicablePortConfiguration Then
                If parameterCalculationSet.Count <> 0 Then
                    For ParaIndex As Integer = 1 To parameterCalculationSet.Count
                        parameterCalculationSet.Item(ParaIndex).SetStatus(AnsurTypeLib.EResultStatus.ranNotApplicable)
                        parameterCalculationSet.Item(ParaIndex).SetCurrentValue(Nothing)
                        parameterCalculationSet.Item(ParaIndex).LastValue = 0
                        parameterCalculationSet.Item(ParaIndex).SetMaximumValue(0)
                        parameterCalculationSet.Item(ParaIndex).SetMinimumValue(0)
                        parameterCalculationSet.Item(ParaIndex).SetSettingValue(0)
                        parameterCalculationSet.Item(ParaIndex).SetAverageValue(0)
                    Next
                End If

            End If

        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception when updating the status of the Test Result data.", exGasFlowAnalyzer.StackTrace, EnumMessageType.Error)
            Throw
        Catch exCom As Runtime.InteropServices.COMException
            LogError("Exception when updating the status of the Test Result data.", exCom.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when updating the status of the Test Result data.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Adds tables to the report in a fixed order: spacer, test settings, spacer, configuration
    ''' header, spacer and then, unless the port configuration is not applicable, the measurement
    ''' section. Most tables follow the same steps: a Create* helper fills the column and row
    ''' formats through ByRef arguments, normal style with border 0 and pen 2 is set, and AddTable
    ''' is called with an empty cell format. A Nothing report adds nothing.
    ''' </summary>
    Public Overrides Sub PrintReport(ByVal ansurReportObject As AnsurTypeLib.IAnsurReport, ByVal itsSetup As AnsurTypeLib.ITestSetup)
        Try
            Dim cellDataFormat As String
            Dim columnDataFormat As String = ""
            Dim rowDataFormat As String = ""
            If (Not ansurReportObject Is Nothing) Then

                ' Unlike the other tables, the spacer calls do not reset the two format strings
                ' first. What CreateBlankTableFormat receives therefore depends on the table added
                ' before it; here both strings are still empty.
                CreateBlankTableFormat(ansurReportObject, columnDataFormat, rowDataFormat)
                cellDataFormat = ""
                ' Style, border and pen are properties of the report object, not of a table, so
                ' they are set again right before each AddTable. Each table is then added with
                ' these values whatever earlier helper calls did.
                ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                ansurReportObject.TableBorder = 0
                ansurReportObject.TablePen = 2
                ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                columnDataFormat = ""
                rowDataFormat = ""
                ' The settings table is given its caption as a literal, not through LanguageSet as
                ' the status and setting texts in UpdateStatus are.
                CreateTestSettings(ansurReportObject, "Test Settings:", columnDataFormat, rowDataFormat)
                cellDataFormat = ""
                ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                ansurReportObject.TableBorder = 0
                ansurReportObject.TablePen = 2
                ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                CreateBlankTableFormat(ansurReportObject, columnDataFormat, rowDataFormat)
                cellDataFormat = ""
                ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                ansurReportObject.TableBorder = 0
                ansurReportObject.TablePen = 2
                ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                columnDataFormat = ""
                rowDataFormat = ""
                CreateConfigurationHeaderTableFormat(ansurReportObject, columnDataFormat, rowDataFormat)
                cellDataFormat = ""
                ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                ansurReportObject.TableBorder = 0
                ansurReportObject.TablePen = 2
                ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                CreateBlankTableFormat(ansurReportObject, columnDataFormat, rowDataFormat)
                cellDataFormat = ""
                ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                ansurReportObject.TableBorder = 0
                ansurReportObject.TablePen = 2
                ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                ' For a non-applicable port configuration the report ends after the configuration
                ' header and its spacer. No standards, timing, results table or snapshot data are
                ' printed.
                If (Me.resultStatus <> AnsurTypeLib.EResultStatus.ranNonApplicablePortConfiguration) Then

                    columnDataFormat = ""
                    rowDataFormat = ""
                    CreateReportTableFormat(ansurReportObject, columnDataFormat, rowDataFormat)
                    cellDataFormat = ""
                    ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                    ansurReportObject.TableBorder = 0
                    ansurReportObject.TablePen = 2
                    ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                    CreateBlankTableFormat(ansurReportObject, columnDataFormat, rowDataFormat)
                    cellDataFormat = ""
                    ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                    ansurReportObject.TableBorder = 0
                    ansurReportObject.TablePen = 2
                    ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                    columnDataFormat = ""
                    rowDataFormat = ""
                    ' Only CreateStandardFormat and CreateTableBody receive itsSetup; the other
                    ' helpers build their tables from the report object and this instance.
                    CreateStandardFormat(ansurReportObject, itsSetup, columnDataFormat, rowDataFormat)
                    cellDataFormat = ""
                    ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                    ansurReportObject.TableBorder = 0
                    ansurReportObject.TablePen = 2
                    ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                    columnDataFormat = ""
                    rowDataFormat = ""
                    ' The procedure start, procedure end and overall duration tables are added as
                    ' three separate tables in this order, each with the usual style, border 0 and
                    ' pen 2.
                    CreateProcedureStartDurationTableFormat(ansurReportObject, columnDataFormat, rowDataFormat)
                    cellDataFormat = ""
                    ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                    ansurReportObject.TableBorder = 0
                    ansurReportObject.TablePen = 2
                    ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                    columnDataFormat = ""
                    rowDataFormat = ""
                    CreateProcedureEndDurationTableFormat(ansurReportObject, columnDataFormat, rowDataFormat)
                    cellDataFormat = ""
                    ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                    ansurReportObject.TableBorder = 0
                    ansurReportObject.TablePen = 2
                    ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                    columnDataFormat = ""
                    rowDataFormat = ""
                    CreateDurationTableFormat(ansurReportObject, columnDataFormat, rowDataFormat)
                    cellDataFormat = ""
                    ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                    ansurReportObject.TableBorder = 0
                    ansurReportObject.TablePen = 2
                    ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                    columnDataFormat = ""
                    rowDataFormat = ""
                    CreateHeaderTableFormat(ansurReportObject, columnDataFormat, rowDataFormat)
                    cellDataFormat = ""
                    ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                    ansurReportObject.TableBorder = 0
                    ansurReportObject.TablePen = 2
                    ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                    columnDataFormat = ""
                    rowDataFormat = ""
                    ' The results table differs from the rest. CreateTableBody returns the cell
                    ' text, the table is added only when that text is non-empty, and it uses pen 1
                    ' instead of 2. Example: with no rows Len is 0, so the table is skipped, while
                    ' the spacer after it is still added.
                    CreateTableFormat(ansurReportObject, columnDataFormat, rowDataFormat)
                    cellDataFormat = CreateTableBody(ansurReportObject, itsSetup)
                    If Len(cellDataFormat) <> 0 Then
                        ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                        ansurReportObject.TableBorder = 0
                        ansurReportObject.TablePen = 1
                        ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)
                    End If
                    CreateBlankTableFormat(ansurReportObject, columnDataFormat, rowDataFormat)
                    cellDataFormat = ""
                    ansurReportObject.Style = EAnsurReportTextStyle.artsNormal
                    ansurReportObject.TableBorder = 0
                    ansurReportObject.TablePen = 2
                    ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                    ' This second call reuses the spacer's formats and empty cells, so another
                    ' identical blank table is added.
                    ansurReportObject.AddTable(columnDataFormat, rowDataFormat, cellDataFormat)

                    ' IncludeFlag is a bit set. And with aroSnapshot is non-zero only when that
                    ' bit is on, and VB treats non-zero as True. Trend, snapshot and record data
                    ' are printed in that order, and only when the bit is set and the report type
                    ' is the detailed one.
                    If (ansurReportObject.IncludeFlag And EAnsurReportOption.aroSnapshot) Then
                        If ansurReportObject.ReportType = EAnsurReportType.mcsReportDetailed Then
                            trendData.PrintReport(ansurReportObject)
                            snapShotsObj.PrintReport(ansurReportObject)
                            RecordOptionObj.PrintReport(ansurReportObject)
                        End If
                    End If

                End If

            End If

        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", exGasFlowAnalyzer.StackTrace, EnumMessageType.Error)
            Throw
        Catch exCom As Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", exCom.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Returns the display name of the configured gas type. It scans the list of allowed values for
    ''' the first entry whose ListValueID equals the stored SetValue. The VT305 or VTPlusMobile
    ''' settings block is chosen by bIsVT305. The result is Nothing when the list is empty or no
    ''' entry matches.
    ''' </summary>
    Private Function GetGastype() As String
        Dim nGasCount As Integer
        Dim nGasIndex As Integer
        Dim gastype As String = Nothing
        Try
            If bIsVT305 Then
                ' The loop runs 0 To Length - 1 over the array, so an empty array skips it.
                ' GetValue returns Object, so ListValueID and Displayname are resolved by late
                ' binding at run time.
                nGasCount = configurationData.PreferenceObject.GasSettingsField.VT305.GasType.ListValue.Length
                For nGasIndex = 0 To nGasCount - 1
                    If (configurationData.PreferenceObject.GasSettingsField.VT305.GasType.SetValue = configurationData.PreferenceObject.GasSettingsField.VT305.GasType.ListValue.GetValue(nGasIndex).ListValueID) Then
                        gastype = configurationData.PreferenceObject.GasSettingsField.VT305.GasType.ListValue.GetValue(nGasIndex).Displayname
                        Exit For
                    End If
                Next

            Else
                nGasCount = configurationData.PreferenceObject.GasSettingsField.VTPlusMobile.GasType.ListValue.Length
                For nGasIndex = 0 To nGasCount - 1
                    If (configurationData.PreferenceObject.GasSettingsField.VTPlusMobile.GasType.SetValue = configurationData.PreferenceObject.GasSettingsField.VTPlusMobile.GasType.ListValue.GetValue(nGasIndex).ListValueID) Then
                        gastype = configurationData.PreferenceObject.GasSettingsField.VTPlusMobile.GasType.ListValue.GetValue(nGasIndex).Displayname
                        Exit For

                    End If
                Next

            End If

            Return gastype

        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", exGasFlowAnalyzer.StackTrace, EnumMessageType.Error)
            Throw
        Catch exCom As Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", exCom.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns the display name of the selected port for the current test: the flow port for the
    ''' full-breadth parameter and continuous flow tests, and the pressure port for the leak test.
    ''' The VT305 or VTPlus settings block is chosen by bIsVT305. Any other TestId, an empty list or
    ''' no matching ListValueID gives Nothing.
    ''' </summary>
    Private Function GetFlowportSelected() As String
        Dim nMaxIndex As Integer
        Dim nFlowPortIndex As Integer
        Dim nPressurePortIndex As Integer
        Dim Flowport As String = Nothing
        Try

            If (bIsVT305) Then
                ' Or is VB's non-short-circuit operator, so both TestId comparisons are always
                ' evaluated before the branch is chosen.
                If (TestId = PlugInConstants.FullBreadthParameterTestId Or TestId = PlugInConstants.ContinuosFlowTestId) Then
                    ' nMaxIndex is Length - 1 and the loop bound is inclusive, so every entry is
                    ' checked; an empty list gives -1 and no iterations. Exit For keeps the first
                    ' match.
                    nMaxIndex = configurationData.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue.Length - 1
                    For nFlowPortIndex = 0 To nMaxIndex
                        If (configurationData.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.SetValue = configurationData.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue(nFlowPortIndex).ListValueID) Then
                            Flowport = configurationData.PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.ListValue(nFlowPortIndex).DisplayName
                            Exit For
                        End If
                    Next
                ElseIf TestId = PlugInConstants.LeakTestId Then
                    ' For the leak test, the pressure port's display name is returned through the
                    ' same variable, so callers get it in place of a flow port name.
                    nMaxIndex = configurationData.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue.Length - 1
                    For nPressurePortIndex = 0 To nMaxIndex
                        If (configurationData.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = configurationData.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue(nPressurePortIndex).ListValueID) Then
                            Flowport = configurationData.PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.ListValue(nPressurePortIndex).DisplayName
                            Exit For
                        End If
                    Next
                End If
            Else
                ' Mirrors the VT305 branch using the VTPlus block. Port lookups read VTPlus, while
                ' GetGastype reads VTPlusMobile for the same non-VT305 case.
                If (TestId = PlugInConstants.FullBreadthParameterTestId Or TestId = PlugInConstants.ContinuosFlowTestId) Then
                    nMaxIndex = configurationData.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue.Length - 1
                    For nFlowPortIndex = 0 To nMaxIndex
                        If (configurationData.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue = configurationData.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(nFlowPortIndex).ListValueID) Then
                            Flowport = configurationData.PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.ListValue(nFlowPortIndex).DisplayName
                            Exit For
                        End If
                    Next
                ElseIf TestId = PlugInConstants.LeakTestId Then
                    nMaxIndex = configurationData.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue.Length - 1
                    For nPressurePortIndex = 0 To nMaxIndex
                        If (configurationData.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = configurationData.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue(nPressurePortIndex).ListValueID) Then
                            Flowport = configurationData.PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.ListValue(nPressurePortIndex).DisplayName
                            Exit For
                        End If
                    Next
                Else
                End If
            End If

            ' Nothing is returned when the test is not one of the three handled ids or when no
            ' list entry matched the stored SetValue.
            Return Flowport
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", exGasFlowAnalyzer.StackTrace, EnumMessageType.Error)
            Throw
        Catch exCom As Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", exCom.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Function

#End Region

End Class

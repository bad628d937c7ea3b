' Holds one measured parameter's readings, limits, setting, pass/fail flag and result status, and
' exposes them to the host through IMeasurement. Initialize must run first, because nearly every
' member reads the parameter definition it stores. StoreValue fills the readings from a
' seven-element array. Save and Load write the values to and read them back from a "Measurement"
' XML element as "Value" children told apart by their Key attribute. CreateReportBody joins the
' formatted values into one pipe-delimited row that ends with a semicolon.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports AnsurLng
Imports AnsurTypeLib
Imports Common
Imports ansurCore

Public Class BEMeasurement : Implements IMeasurement

#Region " Member Variables "

    ''' <summary>
    ''' Parameter definition set by Initialize. It supplies the key, title, unit string, value
    ''' format and optional unit converter, and it is dereferenced without a null check.
    ''' </summary>
    Private cpdDefinition As BEParameterDetails
    Private rsStatus As AnsurTypeLib.EResultStatus
    Private currentValues As String
    Private maxValues As String
    Private minValues As String
    Private avgDrawValues As String
    Private maxDrawValues As String
    Private minDrawValues As String
    Private averageValue As String
    ''' <summary>
    ''' Numeric, unlike the other readings, and filled from element 4 of the StoreValue array.
    ''' </summary>
    Private stackedValues As Single
    ''' <summary>
    ''' Counts StoreValue calls that got past the limit assignments, and drives HasChanged. Nothing
    ''' in this class resets it, so HasChanged stays True after the first stored result.
    ''' </summary>
    Private resultsReceived As Integer
    ''' <summary>
    ''' Cached at Initialize so FormatValue only calls the converter when the definition has one.
    ''' </summary>
    Private hasConversion As Boolean
    Private failedStandardName As String
    Private settingValue As String
    Private stringSettingValue As String
    Private displayedValues As String
    Private lastValues As String
    Private lowLimitValues As String
    Private highLimitValues As String
    Private flagValue As String
    ''' <summary>
    ''' Used only in CreateReportBody for LanguageSet translations of the "None" setting text.
    ''' </summary>
    Private commonclassObject As New PlugInConstants

#End Region

#Region "Properties"

    Public ReadOnly Property StackedValue() As Single
        Get
            Return stackedValues
        End Get
    End Property

    Public ReadOnly Property AvgValue() As String
        Get
            Return averageValue
        End Get
    End Property
    Public ReadOnly Property MaxValue() As String
        Get
            Return maxValues
        End Get
    End Property
    Public ReadOnly Property MinValue() As String
        Get
            Return minValues
        End Get
    End Property
    Public ReadOnly Property rAvgDrawValue() As String
        Get
            Return avgDrawValues
        End Get
    End Property
    Public ReadOnly Property rMaxDrawValue() As String
        Get
            Return maxDrawValues
        End Get
    End Property
    Public ReadOnly Property rMinDrawValue() As String
        Get
            Return minDrawValues
        End Get
    End Property

    Public Property DisplayedValue() As String
        Get
            Return displayedValues
        End Get
        Set(ByVal Value As String)
            displayedValues = Value
        End Set
    End Property

    Public Property LastValue() As String
        Get
            Return lastValues
        End Get
        Set(ByVal Value As String)
            lastValues = Value
        End Set
    End Property

    Public Property LowLimitValue() As String
        Get
            Return lowLimitValues
        End Get
        Set(ByVal Value As String)
            lowLimitValues = Value
        End Set
    End Property

    Public Property HighLimitValue() As String
        Get
            Return highLimitValues
        End Get
        Set(ByVal Value As String)
            highLimitValues = Value
        End Set
    End Property
    Public ReadOnly Property CurrentValue() As String
        Get
            Return currentValues
        End Get
    End Property
    ''' <summary>
    ''' True once StoreValue has completed at least once since construction. ResetValues and Reinit
    ''' do not clear it.
    ''' </summary>
    Public ReadOnly Property HasChanged() As Boolean
        Get
            Return resultsReceived > 0
        End Get
    End Property

#End Region

#Region "IMeasurement"

    Public ReadOnly Property Status() As AnsurTypeLib.EResultStatus Implements AnsurTypeLib.IMeasurement.Status
        Get
            Return rsStatus
        End Get
    End Property
    Public ReadOnly Property ToolTipText() As String Implements AnsurTypeLib.IMeasurement.ToolTipText
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property Unit() As String Implements AnsurTypeLib.IMeasurement.Unit
        Get
            ' Both conditions must hold, so a not-measured or errored result reports no unit even
            ' though the definition has one.
            If (Status <> EResultStatus.erNotMeasured) And (Status <> EResultStatus.erError) Then
                Return cpdDefinition.UnitString
            Else
                Return Nothing
            End If
        End Get
    End Property
    ' ------------------------------------------------------------------------------------------------
    ' NOTES " value " must be returned as string otherwise formatting in control does not display
    '         range values correctly i.e. one byte value as 0.000 instead of 0.000 - 0.000
    '         suspect problem in .Format command in BPCAFParameters control (0.1 margin issue)
    '------------------------------------------------------------------------------------------------
    Public ReadOnly Property value() As Object Implements AnsurTypeLib.IMeasurement.value
        Get
            Return currentValues
        End Get
    End Property
    Public ReadOnly Property ValueFormat() As String Implements AnsurTypeLib.IMeasurement.ValueFormat
        Get
            Return cpdDefinition.ValueFormat
        End Get
    End Property
    Public ReadOnly Property ValueType() As AnsurTypeLib.EResultValueType Implements AnsurTypeLib.IMeasurement.ValueType
        Get
            ' Comparison is case-insensitive through UCase. For example, key "ie" with unit "n:1"
            ' yields evtRange, while key "IE" with unit "mmHg" yields evtDouble.
            If ((String.Equals(UCase(cpdDefinition.Key), "IE")) And ((String.Equals(UCase(cpdDefinition.UnitString), "1:N")) Or (String.Equals(UCase(cpdDefinition.UnitString), "N:1")))) Then
                Return AnsurTypeLib.EResultValueType.evtRange
            Else
                Return AnsurTypeLib.EResultValueType.evtDouble
            End If
        End Get
    End Property
    Public ReadOnly Property Description() As String Implements AnsurTypeLib.IMeasurement.Description
        Get
            Return cpdDefinition.Title
        End Get
    End Property
    Public ReadOnly Property Flags() As String Implements AnsurTypeLib.IMeasurement.Flags
        Get
            Return flagValue
        End Get
    End Property
    Public ReadOnly Property Key() As String Implements AnsurTypeLib.IMeasurement.Key
        Get
            Return cpdDefinition.Key
        End Get
    End Property
    Public ReadOnly Property LimitKey() As String Implements AnsurTypeLib.IMeasurement.LimitKey
        Get
            Return cpdDefinition.Key
        End Get
    End Property
    Public ReadOnly Property PresetValue() As Object Implements AnsurTypeLib.IMeasurement.PresetValue
        Get
            ' Holds either a number converted to text or the literal "20211::None" kept unchanged
            ' by LoadValue, which is why Save checks for that literal.
            Return settingValue
        End Get
    End Property
    Public ReadOnly Property SettingValueForTestGuide() As Object
        Get
            ' Set separately from PresetValue and read by CreateReportBody for the setting column.
            Return stringSettingValue
        End Get
    End Property

    Public Sub SetStatus(ByVal ers As EResultStatus) Implements IMeasurement.SetStatus
        rsStatus = ers
    End Sub

    Private valueChangedTrue As Boolean
    Public Property ValueChanged() As Boolean Implements IMeasurement.ValueChanged
        Get
            Return valueChangedTrue
        End Get
        Set(ByVal value As Boolean)
            valueChangedTrue = value
        End Set
    End Property

    Public Sub SetCurrentValue(ByVal inputCurrentValue As String)
        Me.currentValues = inputCurrentValue
    End Sub

    Public Sub SetMinimumValue(ByVal inputMinimumValue As String)
        Me.minValues = inputMinimumValue
    End Sub

    Public Sub SetMaximumValue(ByVal inputMaximumValue As String)
        Me.maxValues = inputMaximumValue
    End Sub

    Public Sub SetAverageValue(ByVal inputAverageValue As String)
        Me.averageValue = inputAverageValue
    End Sub
    Public Sub SetSettingValue(ByVal inputSettingValue As String)
        Me.settingValue = inputSettingValue
    End Sub

    Public Sub SetStringSettingValue(ByVal inputSettingValue As String)
        Me.stringSettingValue = inputSettingValue
    End Sub

    Public Sub SetFlagValue(ByVal inputSettingValue As String)
        ' Comparison is exact and case-sensitive. Any input other than "Fail" or "Pass" leaves the
        ' existing flag unchanged.
        If inputSettingValue = "Fail" Then
            Me.flagValue = "F"
        ElseIf inputSettingValue = "Pass" Then
            Me.flagValue = "P"
        End If
    End Sub
    ''' <summary>
    ''' Expects dValue to hold at least seven elements, indexed 0 to 6. A shorter array raises
    ''' IndexOutOfRangeException before the counter increments.
    ''' </summary>
    Public Sub StoreValue(ByVal dValue() As Double, ByVal rDrawMin As Double, ByVal rDrawMax As Double, ByVal rDrawAvg As Double)
        Try
            ' The Double readings are implicitly converted to strings here, so the text follows
            ' the current culture's number format.
            Me.currentValues = dValue(0) 'Current
            Me.maxValues = dValue(1) 'Max
            Me.minValues = dValue(2) 'Min
            Me.averageValue = dValue(3) 'Average
            Me.stackedValues = dValue(4) ' Stacked Drawn value
            ' Double.MaxValue marks "no limit". It becomes Nothing, which Save writes as an empty
            ' String-typed value and the report prints as an empty column.
            If dValue(5) = Double.MaxValue Then
                Me.highLimitValues = Nothing
            Else
                Me.highLimitValues = dValue(5) 'Highlimit and lowlimit are different from parameter
            End If                              'ConvertedMinMax() function return 7 values.
            If dValue(6) = Double.MaxValue Then 'Hence the access value is from 0 - 6.
                Me.lowLimitValues = Nothing
            Else
                Me.lowLimitValues = dValue(6) 'Lowlimit
            End If

            ' Incremented only after every array element has been read, so a failed read does not
            ' count as a result.
            Me.resultsReceived = Me.resultsReceived + 1

            ' Draw values are separate arguments, not part of the array, and are also stored as
            ' strings.
            Me.minDrawValues = rDrawMin
            Me.maxDrawValues = rDrawMax
            Me.avgDrawValues = rDrawAvg
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Takes a Single, so string callers are implicitly converted to a number first. The value goes
    ''' through the definition's converter when one exists, then is formatted with the definition's
    ''' ValueFormat.
    ''' </summary>
    Private Function FormatValue(ByVal r As Single) As String
        If hasConversion Then
            r = cpdDefinition.Converter.ConvertFromInternalUnit(r)
        End If

        Return Format(r, cpdDefinition.ValueFormat)
    End Function

    ' The initialisation of a new measurement dat.
    ' The supplied param definition provides the linkage from the rest of the Vista system.
    Public Sub Initialize(ByVal cpdDef As BEParameterDetails)
        ' Must precede Load, Save, CreateReportBody and most IMeasurement properties, all of which
        ' read cpdDefinition.
        cpdDefinition = cpdDef
        hasConversion = Not cpdDef.Converter Is Nothing
    End Sub


    ''' <summary>
    ''' Collapses max, min and average onto the current reading so the next aggregation starts from
    ''' it.
    ''' </summary>
    Public Sub ResetValues()
        maxValues = currentValues
        minValues = currentValues
        averageValue = currentValues
        stackedValues = stackedValues
    End Sub

    ''' <summary>
    ''' Clears the current reading and zeroes the stacked value. Max, min, average, limits and the
    ''' results counter are left as they were.
    ''' </summary>
    Public Sub Reinit()

        currentValues = Nothing
        currentValues = Nothing
        currentValues = Nothing
        stackedValues = 0
    End Sub
    Public Sub Load(ByVal ixeIn As AnsurTypeLib.IXmlElement, ByVal iprLog As AnsurTypeLib.IProgress) Implements AnsurTypeLib.IMeasurement.Load
        Try
            '  Create an instance of GMetronXML
            Dim gmetronxmlObject As New GMetronXML
            ' Throws before any child is read when the tag, the key, or the match with this
            ' definition's key fails, so a wrong element never overwrites fields.
            VerifyXML(ixeIn)
            Dim ixnlElements As AnsurTypeLib.IXmlNodeList = ixeIn.childNodes
            Dim i As Integer
            Dim ixeElement As IXmlElement
            For i = 0 To ixnlElements.length - 1
                ixeElement = ixnlElements.item(i)
                ' Children other than "Value" and "Status" are ignored. The order of children
                ' decides which assignment wins when keys repeat.
                Select Case ixeElement.tagName
                    Case "Value"
                        LoadValue(ixeElement)
                    Case "Status"
                        ' Passes this measurement's status and failed-standard fields to the
                        ' shared status reader.
                        gmetronxmlObject.XmlLoadStatus(ixeElement, Me.rsStatus, Me.failedStandardName)
                End Select
            Next i
        Catch ex As COMException
            ' Both handlers log and then rethrow, so callers still see the original exception.
            LogError("Exception when loading XML file.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading XML file.", ex.StackTrace)
            Throw
        End Try
    End Sub
    Public Function Save(ByVal ixdOwner As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement Implements AnsurTypeLib.IMeasurement.Save
        Try
            '  Create an instance of GMetron Xml Object
            Dim gmetronxmlObject As New GMetronXML
            ' Root element tag and Key attribute match what VerifyXML requires, so Save output can
            ' be passed back to Load.
            Dim ixeRoot As IXmlElement = ixdOwner.createElement("Measurement")
            Dim ixeStatus As IXmlElement

            If (ixeRoot Is Nothing) Then
                Throw New GasFlowAnalyzerException("Invalid XML file entered.")
            End If

            ixeRoot.setAttribute("Key", cpdDefinition.Key)
            ixeRoot.AppendTextElement("Description", cpdDefinition.Title)

            ' Check if the settings value is none or other value.
            If PresetValue = "20211::None" Then 'Converted "None" into the Language
                CreateXmlStringValue(ixeRoot, CType(PresetValue, String), "SettingValue") 'in XML tag previous value string is saved for None text
                ' As in combobox, this value is selected and we are unable to skip
                ' this while display the Margin Value.
            Else
                CreateXmlValue(ixeRoot, PresetValue, "SettingValue") ' value is created for Settingvalue tag
            End If
            ' Each reading becomes a "Value" child identified by its Key attribute. LoadValue
            ' matches on these same Key spellings, including "LowLimtValue".
            CreateXmlValue(ixeRoot, Me.LastValue, "LastValue")
            CreateXmlValue(ixeRoot, Me.currentValues, "CurrentValue") ' Current value is created for Currentvalue tag
            CreateXmlValue(ixeRoot, Me.maxValues, "MaxValue") 'Maxvalues for Maxvalue tag.
            CreateXmlValue(ixeRoot, Me.minValues, "MinValue") 'Minvalues for Minvalue tag.
            CreateXmlValue(ixeRoot, Me.averageValue, "AverageValue") 'AverageValue for Averagevalue tag.
            ' A missing limit is written as empty text. LoadValue skips empty text, so a reloaded
            ' limit keeps whatever value the field already held.
            If Me.LowLimitValue Is Nothing Then
                CreateXmlStringValue(ixeRoot, "", "LowLimtValue")
            Else
                CreateXmlValue(ixeRoot, Me.LowLimitValue, "LowLimtValue")
            End If
            If Me.HighLimitValue Is Nothing Then
                CreateXmlStringValue(ixeRoot, "", "HighLimitValue")
            Else
                CreateXmlValue(ixeRoot, Me.HighLimitValue, "HighLimitValue")
            End If
            If Me.Flags Is Nothing Then
                CreateXmlStringValue(ixeRoot, "", "FlagValue")
            Else
                CreateXmlStringValue(ixeRoot, Me.Flags, "FlagValue")
            End If
            ixeRoot.AppendTextElement("Unit", cpdDefinition.UnitString)

            ' The status child is appended only when the shared writer returns an element.
            ixeStatus = gmetronxmlObject.XmlSaveStatus(ixdOwner, rsStatus, failedStandardName)

            If Not ixeStatus Is Nothing Then
                ixeRoot.appendChild(ixeStatus)
            End If

            Return ixeRoot
        Catch ex As GasFlowAnalyzerException
            LogError("Invalid XML tag present.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Invalid XML tag present.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Invalid XML tag present.", ex.StackTrace)
            Throw
        End Try

    End Function

    Public Function CreateReportBody(ByVal ansurReportObject As AnsurTypeLib.IAnsurReport) As String Implements AnsurTypeLib.IMeasurement.CreateReportBody
        Try

            Dim units As String
            Dim descriptionText As String
            Dim avg As String
            Dim max As String
            Dim min As String
            Dim lastValueText As String
            Dim lowLimit As String
            Dim highLimit As String
            Dim settingValues As Object
            Dim settingText As String
            Dim testResultChk As String
            ' Not on a Boolean gives -1 (all bits) or 0, so the bitwise And is nonzero only when
            ' the report asks for failures only and this result is not erFail. Such rows are
            ' omitted by returning Nothing.
            If ((ansurReportObject.IncludeFlag And AnsurTypeLib.EReportInclusionFlag.erifOnlyFailures And (Not (Me.rsStatus = EResultStatus.erFail))) <> 0) Then
                Return Nothing
            Else
                descriptionText = Me.cpdDefinition.Title
                ' The title is translated and then indented by six spaces so it aligns as a
                ' sub-row in the report.
                descriptionText = "      " & ansurReportObject.Translate("VTPlus", descriptionText, Nothing)

                units = Me.cpdDefinition.UnitString

                ' The "*****" and "----" placeholders are copied through, because formatting them
                ' as numbers would fail.
                If (Me.MaxValue = "*****") Then
                    max = "*****"
                ElseIf Me.MaxValue = "----" Then
                    max = "----"
                Else

                    ' For ratio units "1:n" or "n:1", compared case-insensitively, the stored text
                    ' is shown raw. Every other unit is converted and formatted through
                    ' FormatValue.
                    If ((Not (String.Equals(UCase(units), UCase("1:n")) Or String.Equals(UCase(units), UCase("n:1")))) And True) Then
                        max = FormatValue(MaxValue)
                    Else
                        max = MaxValue
                    End If
                End If
                If (Me.MinValue = "*****") Then
                    min = "*****"
                ElseIf Me.MinValue = "----" Then
                    min = "----"
                Else
                    If ((Not (String.Equals(UCase(units), UCase("1:n")) Or String.Equals(UCase(units), UCase("n:1")))) And True) Then
                        min = FormatValue(MinValue)
                    Else
                        min = MinValue
                    End If
                End If
                If (Me.AvgValue = "*****") Then
                    avg = "*****"
                ElseIf Me.AvgValue = "----" Then
                    avg = "----"
                Else
                    If ((Not (String.Equals(UCase(units), UCase("1:n")) Or String.Equals(UCase(units), UCase("n:1")))) And True) Then
                        avg = FormatValue(AvgValue)
                    Else
                        avg = AvgValue
                    End If
                End If


                settingValues = Me.SettingValueForTestGuide
                ' The setting prints as translated "None" when it already equals the translation
                ' or the literal "None". Otherwise it is treated as a number and formatted.
                If (settingValues = commonclassObject.LanguageSet.Translate("VTPlus", "20211::None")) Then
                    settingText = commonclassObject.LanguageSet.Translate("VTPlus", "20211::None")
                ElseIf (SettingValueForTestGuide = "None") Then
                    settingText = commonclassObject.LanguageSet.Translate("VTPlus", "20211::None")
                Else
                    settingText = FormatValue(Me.SettingValueForTestGuide)
                End If

                ' In a leak test the setting column always shows translated "None", whatever the
                ' stored setting is.
                If BEParameterList.IsLeakTest = True Then
                    settingText = commonclassObject.LanguageSet.Translate("VTPlus", "20211::None")
                End If
                If (Me.LastValue = "*****") Then
                    lastValueText = "*****"
                ElseIf Me.LastValue = "----" Then
                    lastValueText = "----"
                Else
                    If ((Not (String.Equals(UCase(units), UCase("1:n")) Or String.Equals(UCase(units), UCase("n:1")))) And True) Then
                        lastValueText = FormatValue(LastValue)
                    Else
                        lastValueText = LastValue
                    End If
                End If
                ' In VB an empty-string comparison is also True for Nothing, so a limit cleared by
                ' StoreValue prints as an empty column here.
                If (Me.lowLimitValues = "") Then
                    lowLimit = ""
                Else
                    If ((Not (String.Equals(UCase(units), UCase("1:n")) Or String.Equals(UCase(units), UCase("n:1")))) And True) Then
                        lowLimit = FormatValue(LowLimitValue)
                    Else
                        lowLimit = LowLimitValue
                    End If
                End If
                If (Me.highLimitValues = "") Then
                    highLimit = ""

                Else
                    If ((Not (String.Equals(UCase(units), UCase("1:n")) Or String.Equals(UCase(units), UCase("n:1")))) And True) Then
                        highLimit = FormatValue(HighLimitValue)
                    Else
                        highLimit = HighLimitValue
                    End If
                End If
                testResultChk = flagValue
                ' A failed result gets an RTF fragment that switches to a Wingdings font after the
                ' flag text. A leak test adds an extra "|" before it, giving that row one more
                ' column.
                If (Me.Status = EResultStatus.erFail) Then
                    If (BEParameterList.IsLeakTest = True) Then
                        testResultChk = testResultChk & "|{{\fonttbl{\f0\fcharset2 Wingdings}}\f0\fs18 û}"
                    Else
                        testResultChk = testResultChk & "{{\fonttbl{\f0\fcharset2 Wingdings}}\f0\fs18 û}"
                    End If
                End If

                ' Column order is description, setting, last, min, avg, max, high limit, low
                ' limit, units and result. For example, a passing row looks like "|
                ' Title|None|1.20|1.10|1.15|1.30|||mmHg|P;".
                Return "|" + descriptionText + "|" + settingText + "|" + lastValueText + "|" _
                    + min + "|" + avg + _
               "|" + max + "|" + highLimit + "|" + lowLimit + "|" + units + "|" + testResultChk + ";"
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Requires tag "Measurement", a non-empty Key attribute, and that key equal to this
    ''' definition's key. The comparison is case-sensitive.
    ''' </summary>
    Private Sub VerifyXML(ByVal ixeIn As IXmlElement)
        Try
            Dim keyValue As String
            keyValue = ixeIn.getAttribute("Key")
            If (Not ixeIn.tagName = "Measurement") Or (Len(keyValue) = 0) Then
                Throw New GasFlowAnalyzerException("Invalid XML tag present.")
            End If

            If (Not keyValue = cpdDefinition.Key) Then
                Throw New GasFlowAnalyzerException("Invalid XML tag present.")
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Invalid XML tag present.", ex.StackTrace)
            Throw
        Catch ex As COMException
            LogError("Invalid XML tag present.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Invalid XML tag present.", ex.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Builds a three-line entry: message, current-culture timestamp and stack trace. If logging
    ''' itself fails, the failure goes to Trace and is rethrown.
    ''' </summary>
    Private Sub LogError(ByVal text As String, ByVal exception As String)
        Try
            ' Write into log
            Dim errorText As New Text.StringBuilder
            errorText.AppendLine(text)
            errorText.AppendLine(System.DateTime.Now.ToString(CultureInfo.CurrentCulture))
            errorText.AppendLine(exception)
            Call LogClass.LogMessages(Me, errorText.ToString, EnumMessageType.EXCEPTION)

        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' A Nothing value is written as empty text. The FlagValue key gets a String type and every
    ''' other key gets Numeric, which tells readers whether to parse the text.
    ''' </summary>
    Private Sub CreateXmlValue(ByVal measurementElement As IXmlElement, ByVal value As String, ByVal valueKey As String)
        Dim xmlValueElement As IXmlElement
        Dim strValue As String = ""
        Try

            Dim gmetronxmlObject As New GMetronXML
            strValue = String.Empty
            If (Not measurementElement Is Nothing) Then

                'For any non Settingvalue, the String is passing, That results null value               
                If Not value Is Nothing Then
                    strValue = value.ToString(CultureInfo.InvariantCulture)
                End If
                If Not strValue Is Nothing Then
                    xmlValueElement = measurementElement.AppendTextElement("Value", strValue)
                    If Not xmlValueElement Is Nothing Then
                        If (valueKey = "FlagValue") Then
                            xmlValueElement.setAttribute("Type", "String")
                            xmlValueElement.setAttribute("Key", valueKey)
                        Else
                            xmlValueElement.setAttribute("Type", "Numeric")
                            xmlValueElement.setAttribute("Key", valueKey)
                        End If
                    End If
                End If
            End If
        Catch ex As COMException
            LogError("Exception when creating measurement XML Tag.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when creating measurement XML Tag.", ex.StackTrace)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Every value is tagged with a String type. The value must not be Nothing, because ToString is
    ''' called on it directly.
    ''' </summary>
    Private Sub CreateXmlStringValue(ByVal measurementElement As IXmlElement, ByVal value As String, ByVal valueKey As String)
        Dim xmlValueElement As IXmlElement
        Dim strValue As String
        Try

            Dim gmetronxmlObject As New GMetronXML

            If (Not measurementElement Is Nothing) Then

                strValue = value.ToString()
                xmlValueElement = measurementElement.AppendTextElement("Value", strValue)
                If Not xmlValueElement Is Nothing Then
                    xmlValueElement.setAttribute("Type", "String")
                    xmlValueElement.setAttribute("Key", valueKey)
                End If
            End If
        Catch ex As COMException
            LogError("Exception when creating measurement XML Tag.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when creating measurement XML Tag.", ex.StackTrace)
            Throw
        End Try

    End Sub
    Private Sub LoadValue(ByVal xmlElement As IXmlElement)
        Try
            Dim keyValue As String
            Dim convertedValues As String
            keyValue = xmlElement.getAttribute("Key")
            Dim value As String = xmlElement.Text
            ' Elements with empty text are skipped entirely, so the matching field keeps its
            ' previous value.
            If Len(value) <> 0 Then
                ' Commas become periods so that Val, which only accepts a period as the decimal
                ' separator, reads "1,5" as 1.5 rather than 1.
                If value.Contains(",") Then
                    value = value.Replace(",", ".")
                End If
                Select Case keyValue

                    ' A loaded current value also becomes the last and displayed values, so the
                    ' report's last column matches the saved current reading.
                    Case "CurrentValue"
                        convertedValues = ConvertValue(value)
                        currentValues = convertedValues
                        LastValue = convertedValues
                        DisplayedValue = convertedValues
                    Case "MaxValue"
                        maxValues = ConvertValue(value)

                    Case "MinValue"
                        minValues = ConvertValue(value)

                    Case "AverageValue"
                        averageValue = ConvertValue(value)

                    Case "SettingValue"
                        ' The literal setting is kept unchanged. ConvertValue would return it
                        ' as-is anyway, because it contains a colon.
                        If (value = "20211::None") Then
                            settingValue = value
                        Else
                            settingValue = ConvertValue(value)
                        End If
                    Case "LowLimtValue"
                        If (value = "") Then
                            LowLimitValue = value
                        Else
                            LowLimitValue = ConvertValue(value)
                        End If

                    Case "HighLimitValue"
                        If (value = "") Then
                            HighLimitValue = value
                        Else
                            HighLimitValue = ConvertValue(value)
                        End If

                    Case "FlagValue"
                        flagValue = value
                End Select
            End If

        Catch ex As COMException
            LogError("Exception when loading XML file.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading XML file.", ex.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Text containing "*" or ":" (for example "*****") is returned unchanged. Other text goes
    ''' through Val, which reads the leading numeric part, so "12.5x" becomes 12.5 and "abc" becomes
    ''' 0. The Double result is then converted back to a string.
    ''' </summary>
    Function ConvertValue(ByVal numericValue As String) As String

        If numericValue.Contains("*") Or numericValue.Contains(":") Then
            Return numericValue
        Else
            Return Val(numericValue)
        End If
    End Function

#End Region


End Class

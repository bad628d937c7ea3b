' Writes the settings of one ventilator test setup into a template XML element and restores them
' from one, using the AnsurTypeLib XML interfaces. SaveSettings builds a Settings element by
' calling one Save helper per section, and LoadSettings walks the same section names back through
' matching Load helpers, so every element name written on one side must be looked up with the same
' name on the other. The three test-object properties and PreferenceObject are the shared state.
' Only the first non-Nothing test object, checked in the order full breath, leak, continuous flow,
' is handled, and device and gas values are taken from PreferenceObject and written back into it.
' LoadControlValues separately builds a test object for a test id from a fixed XML path. Every
' method logs the stack trace of any exception through LogError and then rethrows it.
Imports System.Text
Imports PlugInDTO

''' <summary>
''' Holds references to the test objects and the preference object that the template sections are
''' read from and written to. The caller sets these properties before calling SaveSettings or
''' LoadSettings, because neither method creates them.
''' </summary>
Friend Class CustomSetupData
    ''' <summary>
    ''' Used by SaveSettings and LoadSettings only when FullBreathObject is Nothing. In that case it
    ''' takes priority over ContinuousFlowObject, even if both are set.
    ''' </summary>
    Public Property LeakTestObject As ILeakTest
    ''' <summary>
    ''' Consulted only when both FullBreathObject and LeakTestObject are Nothing, because it comes
    ''' last in the branch order of SaveSettings and LoadSettings.
    ''' </summary>
    Public Property ContinuousFlowObject As IContinuousFlowTest
    ''' <summary>
    ''' Checked first by SaveSettings and LoadSettings. When it is set, the leak and continuous flow
    ''' objects are ignored, even if they are also set.
    ''' </summary>
    Public Property FullBreathObject As IFullBreathParameterTest
    ''' <summary>
    ''' Must be set for SaveSettings or LoadSettings to do any work, because both exit early when it
    ''' is Nothing. It supplies the device port, zeroing, tidal volume and gas values for every test
    ''' type, so loading any template overwrites these shared values in it.
    ''' </summary>
    Public Property PreferenceObject As IPreference
    ''' <summary>
    ''' Holds the last object built by LoadControlValues. It persists between calls, so a test id
    ''' that matches none of the three constants returns the object from the previous call, or
    ''' Nothing before the first call.
    ''' </summary>
    Private _customSetupObject As Object

#Region "To load the stage and to save stage"

    ''' <summary>
    ''' this fucntion is used to get the corresponding test control object for that particular testId
    ''' </summary>
    ''' <param name="testId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function LoadControlValues(ByVal testId As Long) As Object
        ' Creates a new test object for the given id and passes it to XmlParser.ReadFromXml along
        ' with a fixed path under TestElements. The value ReadFromXml returns replaces the created
        ' object, so the caller gets whatever ReadFromXml hands back, not necessarily the instance
        ' created here.
        Try
            ' The ids are compared in the order full breath, leak, continuous flow. An id equal to
            ' none of them skips all three branches and leaves the field unchanged.
            If testId = Common.PlugInConstants.FullBreadthParameterTestId Then
                ' A new instance is created on each matching call, so the object given to
                ' ReadFromXml never carries values from an earlier load.
                _customSetupObject = New FullBreathParameterTest
                ' The path selects the FullBreathParameterTest element under the device's
                ' TestElements. The created object is the target that ReadFromXml fills, and its
                ' return value becomes the stored object.
                _customSetupObject = Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/TestElements/FullBreathParameterTest", _customSetupObject)
            ElseIf testId = Common.PlugInConstants.LeakTestId Then
                _customSetupObject = New LeakTest
                ' Same pattern as the full breath branch, using a new LeakTest instance and the
                ' LeakTest element path.
                _customSetupObject = Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/TestElements/LeakTest", _customSetupObject)
            ElseIf testId = Common.PlugInConstants.ContinuosFlowTestId Then
                _customSetupObject = New ContinuousFlowTest
                ' Same pattern, using a new ContinuousFlowTest instance and the ContinuousFlowTest
                ' element path.
                _customSetupObject = Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/TestElements/ContinuousFlowTest", _customSetupObject)
            End If
            ' Returned as Object, so its concrete type depends on which branch ran, or on the
            ' earlier call when no branch ran.
            Return _customSetupObject
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            ' Each catch clause in this class logs only the exception's stack trace, not its
            ' message, and then rethrows with a bare Throw. A bare Throw keeps the original stack
            ' trace for the caller.
            LogError("Exception when saving the template.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", expCom.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' this function is used to load the values and to save it to  xml file sends the xml element
    ''' </summary>
    ''' <param name="xmlDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function SaveSettings(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        ' The root Settings element returned to the caller. Section elements are appended to it in
        ' a fixed order for each test type.
        Dim xmlElement As AnsurTypeLib.IXmlElement
        ' Reused for every section element in turn. Each new assignment replaces the previous
        ' reference after that section has been appended.
        Dim xmlElementSetting As AnsurTypeLib.IXmlElement

        Try

            ' Created before the preference check, so even the early return hands back a valid,
            ' empty Settings element rather than Nothing.
            xmlElement = xmlDocument.createElement("Settings")


            ' Without PreferenceObject no section can be written, because every test type stores
            ' device or gas values taken from it. In that case the caller receives an empty
            ' Settings element.
            If PreferenceObject Is Nothing Then
                Return xmlElement
            End If

            ' Only one test branch runs: full breath wins over leak, and leak wins over continuous
            ' flow. If all three objects are Nothing, the Settings element is returned with no
            ' children.
            If Not FullBreathObject Is Nothing Then

                ' The DeviceSetting section holds the test duration plus the VT device port,
                ' zeroing, breath detection and tidal volume values taken from PreferenceObject.
                xmlElementSetting = SaveFBTestSetting(xmlDocument)

                ' Each Save helper either returns the element it created or rethrows, so this
                ' check only guards against a helper returning Nothing. A failure inside a helper
                ' is logged by the helper and then logged again by this method's catch.
                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                ' ParameterSettings is built inline rather than by a helper.
                ' LoadFBParameterSettings reads these three children back by name and converts
                ' each one with Val.
                xmlElementSetting = xmlDocument.createElement("ParameterSettings")

                With xmlElementSetting
                    ' PredefinedSetting and ParameterView store the DefaultValue of their
                    ' settings, while LimitsApplyTo stores Value. The load side writes back into
                    ' the same properties.
                    .AppendTextElement("PredefinedSetting", FullBreathObject.ParameterSetting.PredefinedSetting.DefaultValue)
                    .AppendTextElement("ParameterView", FullBreathObject.ParameterSetting.ParameterView.DefaultValue)
                    .AppendTextElement("LimitsApplyTo", FullBreathObject.ParameterSetting.LimitsApply.Value)
                End With

                xmlElement.appendChild(xmlElementSetting)

                ' ParameterList holds one Parameter element per entry, in list order. The load
                ' side restores entries by position, so this order is what maps each element back
                ' to its entry.
                xmlElementSetting = SaveFBParameterSetting(xmlDocument)

                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                ' StandardParameterList is written only for full breath. It carries the key and
                ' display unit of each entry, but no selection or set value.
                xmlElementSetting = SaveFBStandardParameterSetting(xmlDocument)

                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                ' GasSettings is built from PreferenceObject alone, so it has the same content for
                ' all three test types.
                xmlElementSetting = SaveGasSetting(xmlDocument)

                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                ' The full breath graph section is the only one that also carries BreathToStack
                ' and NoofBreath. The leak and continuous flow graph sections leave both out.
                xmlElementSetting = SaveFBGraphSetting(xmlDocument)

                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                ' EnableBtn stores the states of the three test guide buttons as attributes.
                ' LoadSettings reads them back only if this element is found.
                xmlElementSetting = xmlDocument.createElement("EnableBtn")

                With xmlElementSetting
                    .setAttribute("Skip", FullBreathObject.TestGuideSetting.SkipButton.Checked)
                    .setAttribute("NA", FullBreathObject.TestGuideSetting.NAButton.Checked)
                    .setAttribute("AutoAdvance", FullBreathObject.TestGuideSetting.AutoAdvaneButton.Checked)
                End With

                xmlElement.appendChild(xmlElementSetting)

            ElseIf Not LeakTestObject Is Nothing Then
                ' The leak test has no DeviceSetting helper. Its DeviceSetting carries the
                ' duration plus only the pressure port and zeroing mode fields, not the flow port,
                ' breath detection or tidal volume values that the other tests save.
                xmlElementSetting = xmlDocument.createElement("DeviceSetting")


                With xmlElementSetting
                    ' The duration values come from the leak test object. The remaining four
                    ' children below come from PreferenceObject.
                    .AppendTextElement("Hours", LeakTestObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue)
                    .AppendTextElement("Minutes", LeakTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue)
                    .AppendTextElement("Seconds", LeakTestObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue)
                    .AppendTextElement("Indefinite", LeakTestObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked)
                    ' PressurePortSelected holds the VTPlus pressure port. The VT305 port is saved
                    ' separately under VT305PressurePortTag, and LoadSettings reads both by these
                    ' names.
                    .AppendTextElement("PressurePortSelected", PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue)
                    .AppendTextElement("VTPlusZeroingMode", PreferenceObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue)
                    .AppendTextElement("VTMobileZeroingMode", PreferenceObject.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue)
                    .AppendTextElement("VT305PressurePortTag", PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue)
                End With

                xmlElement.appendChild(xmlElementSetting)

                ' For the leak test, LimitsApplyTo is stored inside DeviceSetting rather than in a
                ' ParameterSettings element. LoadSettings reads it from DeviceSetting to match.
                xmlElementSetting.AppendTextElement("LimitsApplyTo", LeakTestObject.ParameterSetting.LimitsApply.Value)

                xmlElement.appendChild(xmlElementSetting)

                ' SystemCompliance exists only for the leak test. Its value and unit are stored as
                ' two attributes of one element and restored together.
                xmlElementSetting = xmlDocument.createElement("SystemCompliance")

                With xmlElementSetting
                    .setAttribute("Value", LeakTestObject.TestSettings.DeviceSetting.Compliance.Value)
                    .setAttribute("UnitID", LeakTestObject.TestSettings.DeviceSetting.Compliance.UnitName)
                End With

                xmlElement.appendChild(xmlElementSetting)


                ' Leak test parameters come from ParameterList.ParameterDetails, rather than
                ' directly from ParameterList as for the other two tests.
                xmlElementSetting = SaveLTParameterSetting(xmlDocument)

                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                ' The leak graph section has the same layout as the continuous flow one: snapshot
                ' and trend switches plus the trend and sampling periods.
                xmlElementSetting = SaveLTGraphSetting(xmlDocument)

                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                xmlElementSetting = SaveGasSetting(xmlDocument)

                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                ' The leak test's button states come from its own TestGuideSetting and use the
                ' same attribute names as the other two tests.
                xmlElementSetting = xmlDocument.createElement("EnableBtn")

                With xmlElementSetting
                    .setAttribute("Skip", LeakTestObject.TestGuideSetting.SkipButton.Checked)
                    .setAttribute("NA", LeakTestObject.TestGuideSetting.NAButton.Checked)
                    .setAttribute("AutoAdvance", LeakTestObject.TestGuideSetting.AutoAdvaneButton.Checked)
                End With
                xmlElement.appendChild(xmlElementSetting)

            ElseIf Not ContinuousFlowObject Is Nothing Then

                ' Continuous flow writes the same DeviceSetting fields as full breath, through its
                ' own helper.
                xmlElementSetting = SaveCFTestSetting(xmlDocument)

                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                ' Unlike full breath, the continuous flow ParameterSettings holds only
                ' LimitsApplyTo. LoadCFParameterSettings reads back only that child.
                xmlElementSetting = xmlDocument.createElement("ParameterSettings")

                With xmlElementSetting
                    .AppendTextElement("LimitsApplyTo", ContinuousFlowObject.ParameterSetting.LimitsApply.Value)
                End With

                xmlElement.appendChild(xmlElementSetting)

                ' The continuous flow parameter list is written in list order, like the full
                ' breath one, and is restored by position.
                xmlElementSetting = SaveCFParameterSetting(xmlDocument)

                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                ' GasSettings is placed before GraphSettings here as in the other branches.
                ' Placement does not affect loading, because sections are looked up by name.
                xmlElementSetting = SaveGasSetting(xmlDocument)

                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                xmlElementSetting = SaveCFGraphSetting(xmlDocument)

                If Not xmlElementSetting Is Nothing Then
                    xmlElement.appendChild(xmlElementSetting)
                End If

                ' The button state element is written last in all three branches.
                xmlElementSetting = xmlDocument.createElement("EnableBtn")

                With xmlElementSetting
                    .setAttribute("Skip", ContinuousFlowObject.TestGuideSetting.SkipButton.Checked)
                    .setAttribute("NA", ContinuousFlowObject.TestGuideSetting.NAButton.Checked)
                    .setAttribute("AutoAdvance", ContinuousFlowObject.TestGuideSetting.AutoAdvaneButton.Checked)
                End With

                xmlElement.appendChild(xmlElementSetting)

            End If

            ' Returned with all of its sections appended. This method does not attach Settings to
            ' any parent in the document.
            Return xmlElement
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when saving the template.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", expCom.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function


    ''' <summary>
    ''' this function is to used to load the sated values and set it the test elements
    ''' </summary>
    ''' <param name="xmlElement"></param>
    ''' <remarks></remarks>
    Friend Sub LoadSettings(ByVal xmlElement As AnsurTypeLib.IXmlElement)
        ' Holds the section element found for the current step. When FindFirst finds no section,
        ' its result is passed on as Nothing.
        Dim xmlElementSetting As AnsurTypeLib.IXmlElement
        ' Used only in the leak branch, which reads the DeviceSetting children inline instead of
        ' through a helper.
        Dim tempXmlElement As AnsurTypeLib.IXmlElement

        Try
            ' Same precondition as SaveSettings: without PreferenceObject nothing is loaded and no
            ' error is raised.
            If PreferenceObject Is Nothing Then
                Exit Sub
            End If
            ' The branch is chosen by which test object is set, not by the content of the XML. The
            ' caller must therefore set the object that matches the template being loaded.
            If Not FullBreathObject Is Nothing Then
                ' Sections are found by name, so their order in the template does not matter. The
                ' checks in the helpers treat a Nothing result as a missing section.
                xmlElementSetting = xmlElement.FindFirst("DeviceSetting")
                ' LoadFBTestSettings uses its argument without a Nothing check. A template with no
                ' DeviceSetting therefore makes it throw, and the exception is logged there and
                ' here before it propagates.
                LoadFBTestSettings(xmlElementSetting)
                xmlElementSetting = xmlElement.FindFirst("ParameterSettings")
                ' The other full breath loaders check their argument for Nothing themselves, so a
                ' missing section leaves the current values in place.
                LoadFBParameterSettings(xmlElementSetting)
                xmlElementSetting = xmlElement.FindFirst("ParameterList")
                ' Parameter entries are restored by position, not matched by key.
                ' LoadFBParameteList relies on the list already holding enough entries.
                LoadFBParameteList(xmlElementSetting)
                xmlElementSetting = xmlElement.FindFirst("StandardParameterList")
                LoadFBStandardParameteList(xmlElementSetting)
                xmlElementSetting = xmlElement.FindFirst("GraphSettings")
                LoadFBGraphSettings(xmlElementSetting)
                xmlElementSetting = xmlElement.FindFirst("GasSettings")
                LoadGasSettings(xmlElementSetting)
                ' The button state element is optional, unlike DeviceSetting.
                xmlElementSetting = xmlElement.FindFirst("EnableBtn")

                ' Without EnableBtn, the three button states keep their current values.
                If Not xmlElementSetting Is Nothing Then
                    With FullBreathObject.TestGuideSetting
                        ' The attribute values are assigned to Checked directly, with no Val or
                        ' other explicit conversion call.
                        .SkipButton.Checked = xmlElementSetting.getAttribute("Skip")
                        .NAButton.Checked = xmlElementSetting.getAttribute("NA")
                        .AutoAdvaneButton.Checked = xmlElementSetting.getAttribute("AutoAdvance")
                    End With
                End If

            ElseIf Not LeakTestObject Is Nothing Then


                ' This element is used below without a Nothing check, so a leak template that
                ' lacks DeviceSetting throws at the first FindFirst call on it.
                xmlElementSetting = xmlElement.FindFirst("DeviceSetting")

                ' Each child is optional: a missing child leaves the current value untouched, so a
                ' template written with fewer fields still loads.
                tempXmlElement = xmlElementSetting.FindFirst("Hours")
                ' The duration text is assigned as it is, while the port and mode fields below go
                ' through Val first.
                If Not tempXmlElement Is Nothing Then LeakTestObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = tempXmlElement.Text

                tempXmlElement = xmlElementSetting.FindFirst("Minutes")
                If Not tempXmlElement Is Nothing Then LeakTestObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = tempXmlElement.Text

                tempXmlElement = xmlElementSetting.FindFirst("Seconds")
                If Not tempXmlElement Is Nothing Then LeakTestObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = tempXmlElement.Text

                tempXmlElement = xmlElementSetting.FindFirst("Indefinite")
                If Not tempXmlElement Is Nothing Then LeakTestObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked = tempXmlElement.Text

                tempXmlElement = xmlElementSetting.FindFirst("PressurePortSelected")
                ' Val parses the leading number of the text and stops at the first character it
                ' cannot use. For example, "2" gives 2, "2x" also gives 2, and an empty text gives
                ' 0.
                If Not tempXmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = Val(tempXmlElement.Text)

                ' VT305PressurePortTag is read here even though it is saved after the zeroing
                ' modes. The order makes no difference, because each child is found by name.
                tempXmlElement = xmlElementSetting.FindFirst("VT305PressurePortTag")
                If Not tempXmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = Val(tempXmlElement.Text)

                tempXmlElement = xmlElementSetting.FindFirst("VTPlusZeroingMode")
                If Not tempXmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue = Val(tempXmlElement.Text)

                tempXmlElement = xmlElementSetting.FindFirst("VTMobileZeroingMode")
                If Not tempXmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue = Val(tempXmlElement.Text)

                tempXmlElement = xmlElementSetting.FindFirst("LimitsApplyTo")
                ' Read from inside DeviceSetting, where SaveSettings wrote it for the leak test,
                ' and converted with Val.
                If Not tempXmlElement Is Nothing Then LeakTestObject.ParameterSetting.LimitsApply.Value = Val(tempXmlElement.Text)

                ' SystemCompliance is looked up on the root Settings element, not inside
                ' DeviceSetting, which matches where SaveSettings appended it.
                tempXmlElement = xmlElement.FindFirst("SystemCompliance")
                If Not tempXmlElement Is Nothing Then
                    ' Value and UnitName are taken from attributes without Val, so the text is
                    ' assigned without any numeric parsing.
                    LeakTestObject.TestSettings.DeviceSetting.Compliance.Value = tempXmlElement.getAttribute("Value")
                    LeakTestObject.TestSettings.DeviceSetting.Compliance.UnitName = tempXmlElement.getAttribute("UnitID")
                End If

                ' Leak parameters are restored by position into ParameterDetails, the same
                ' collection that SaveLTParameterSetting wrote from.
                xmlElementSetting = xmlElement.FindFirst("ParameterList")
                LoadLTParameterSettings(xmlElementSetting)

                xmlElementSetting = xmlElement.FindFirst("GraphSettings")
                ' A missing GraphSettings section is tolerated, because LoadLTGraphSettings checks
                ' its argument for Nothing.
                LoadLTGraphSettings(xmlElementSetting)

                xmlElementSetting = xmlElement.FindFirst("GasSettings")
                ' Gas values go back into PreferenceObject, not into the leak test object.
                LoadGasSettings(xmlElementSetting)

                xmlElementSetting = xmlElement.FindFirst("EnableBtn")

                If Not xmlElementSetting Is Nothing Then
                    With LeakTestObject.TestGuideSetting
                        .SkipButton.Checked = xmlElementSetting.getAttribute("Skip")
                        .NAButton.Checked = xmlElementSetting.getAttribute("NA")
                        .AutoAdvaneButton.Checked = xmlElementSetting.getAttribute("AutoAdvance")
                    End With
                End If

            ElseIf Not ContinuousFlowObject Is Nothing Then

                ' Same precondition as the full breath branch: LoadCFTestSettings uses its
                ' argument without a Nothing check, so the template must contain DeviceSetting.
                xmlElementSetting = xmlElement.FindFirst("DeviceSetting")
                LoadCFTestSettings(xmlElementSetting)

                xmlElementSetting = xmlElement.FindFirst("ParameterSettings")
                ' The continuous flow ParameterSettings carries only LimitsApplyTo. A missing
                ' section leaves that value as it was.
                LoadCFParameterSettings(xmlElementSetting)

                xmlElementSetting = xmlElement.FindFirst("ParameterList")
                ' Continuous flow parameters are restored by position, like the full breath ones.
                LoadCFParameteList(xmlElementSetting)

                xmlElementSetting = xmlElement.FindFirst("GraphSettings")
                ' The continuous flow graph loader reads no BreathToStack or NoofBreath, because
                ' those are never written for this test.
                LoadCFGraphSettings(xmlElementSetting)

                xmlElementSetting = xmlElement.FindFirst("GasSettings")
                LoadGasSettings(xmlElementSetting)

                xmlElementSetting = xmlElement.FindFirst("EnableBtn")

                If Not xmlElementSetting Is Nothing Then
                    With ContinuousFlowObject.TestGuideSetting
                        .SkipButton.Checked = xmlElementSetting.getAttribute("Skip")
                        .NAButton.Checked = xmlElementSetting.getAttribute("NA")
                        .AutoAdvaneButton.Checked = xmlElementSetting.getAttribute("AutoAdvance")
                    End With
                End If
            End If
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            ' Load failures are logged with the user control message and rethrown unchanged. The
            ' helpers above have already logged the same failure once.
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub

#End Region


#Region "Pirvate Fucntion to Save depending upon the test"

    ''' <summary>
    ''' this function is used to save the full breatths test settings and add it to xml file 
    ''' </summary>
    ''' <param name="xmlDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveFBTestSetting(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try

            ' DeviceSetting is the name LoadSettings looks up before calling LoadFBTestSettings.
            xmlElement = xmlDocument.createElement("DeviceSetting")

            With xmlElement
                ' The first four values come from the test object and every later one comes from
                ' PreferenceObject. This method therefore needs PreferenceObject to be set, which
                ' SaveSettings checks before calling it.
                .AppendTextElement("Hours", FullBreathObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue)
                .AppendTextElement("Minutes", FullBreathObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue)
                .AppendTextElement("Seconds", FullBreathObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue)
                .AppendTextElement("Indefinite", FullBreathObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked)
                ' These child names must match the names LoadFBTestSettings searches for. Several
                ' differ from the property names, such as VTPlusBreathDetectionMode for
                ' BreathDetectMode and the Tag suffix on the VT305 entries.
                .AppendTextElement("FlowPortSelected", PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue)
                .AppendTextElement("PressurePortSelected", PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue)
                .AppendTextElement("BreathDetectThreshold", PreferenceObject.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue)
                .AppendTextElement("VTPlusZeroingMode", PreferenceObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue)
                .AppendTextElement("VTPlusBreathDetectionMode", PreferenceObject.VentilatorTestSettingsField.VTPlus.BreathDetectMode.SetValue)
                .AppendTextElement("VTPlusTidalVolume", PreferenceObject.VentilatorTestSettingsField.VTPlus.TidalVolume.SetValue)
                .AppendTextElement("VTMobileTidalVolume", PreferenceObject.VentilatorTestSettingsField.VTMobile.TidalVolume.SetValue)
                .AppendTextElement("VTMobileZeroingMode", PreferenceObject.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue)
                ' The four VT305 values are stored next to the VTPlus and VTMobile ones, so one
                ' template restores the settings of all three devices.
                .AppendTextElement("VT305ZeroingModeTag", PreferenceObject.VentilatorTestSettingsField.VT305.ZeroingMode.SetValue)
                .AppendTextElement("VT305TidalVolumeTag", PreferenceObject.VentilatorTestSettingsField.VT305.TidalVolume.SetValue)
                .AppendTextElement("VT305PressurePortTag", PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue)
                .AppendTextElement("VT305FlowPortTag", PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.SetValue)
            End With

            ' Returned to SaveSettings, which appends it to Settings.
            Return xmlElement
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            ' An error here is logged once by this method and again by the catch in SaveSettings
            ' before it reaches the caller.
            LogError("Exception when saving the template.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", expCom.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' this function is used to save the Continuous Flow test settings and add it to xml file 
    ''' </summary>
    ''' <param name="xmlDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveCFTestSetting(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try

            ' Writes the same children, in the same order and under the same names, as
            ' SaveFBTestSetting. Only the duration is taken from the continuous flow object
            ' instead of the full breath one.
            xmlElement = xmlDocument.createElement("DeviceSetting")

            With xmlElement
                ' LoadCFTestSettings reads these duration values back from text without Val, and
                ' the preference values below through Val.
                .AppendTextElement("Hours", ContinuousFlowObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue)
                .AppendTextElement("Minutes", ContinuousFlowObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue)
                .AppendTextElement("Seconds", ContinuousFlowObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue)
                .AppendTextElement("Indefinite", ContinuousFlowObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked)
                .AppendTextElement("FlowPortSelected", PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue)
                .AppendTextElement("PressurePortSelected", PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue)
                .AppendTextElement("BreathDetectThreshold", PreferenceObject.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue)
                .AppendTextElement("VTPlusZeroingMode", PreferenceObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue)
                .AppendTextElement("VTPlusBreathDetectionMode", PreferenceObject.VentilatorTestSettingsField.VTPlus.BreathDetectMode.SetValue)
                .AppendTextElement("VTPlusTidalVolume", PreferenceObject.VentilatorTestSettingsField.VTPlus.TidalVolume.SetValue)
                .AppendTextElement("VTMobileTidalVolume", PreferenceObject.VentilatorTestSettingsField.VTMobile.TidalVolume.SetValue)
                .AppendTextElement("VTMobileZeroingMode", PreferenceObject.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue)
                .AppendTextElement("VT305ZeroingModeTag", PreferenceObject.VentilatorTestSettingsField.VT305.ZeroingMode.SetValue)
                .AppendTextElement("VT305TidalVolumeTag", PreferenceObject.VentilatorTestSettingsField.VT305.TidalVolume.SetValue)
                .AppendTextElement("VT305PressurePortTag", PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue)
                .AppendTextElement("VT305FlowPortTag", PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.SetValue)
            End With

            Return xmlElement
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when saving the template.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", expCom.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' this function is used to save the full Breath parameters settings and add it to xml file 
    ''' </summary>
    ''' <param name="xmlDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveFBParameterSetting(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim xmlElementSetting As AnsurTypeLib.IXmlElement
        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try
            ' Produces one Parameter child per list entry. An empty list gives an empty
            ' ParameterList element, and loading that changes nothing.
            xmlElement = xmlDocument.createElement("ParameterList")

            ' The loop runs from 0 to Count - 1, so a Count of 0 runs no iterations. With a Count
            ' of 3 it writes indexes 0, 1 and 2 in that order, which is the order
            ' LoadFBParameteList assigns them back.
            For index As Integer = 0 To FullBreathObject.ParameterSetting.ParameterList.Count - 1
                xmlElementSetting = xmlDocument.createElement("Parameter")
                ' Key, Selected, SetValue and DisplayUnit are the attribute names the loader
                ' reads. The key is saved, but the loader matches entries by position and then
                ' overwrites KeyName from the file.
                xmlElementSetting.setAttribute("Key", FullBreathObject.ParameterSetting.ParameterList(index).KeyName)
                xmlElementSetting.setAttribute("Selected", FullBreathObject.ParameterSetting.ParameterList(index).Checked)
                xmlElementSetting.setAttribute("SetValue", FullBreathObject.ParameterSetting.ParameterList(index).Settings)
                xmlElementSetting.setAttribute("DisplayUnit", FullBreathObject.ParameterSetting.ParameterList(index).UnitSelectedID)

                ' Appending inside the loop keeps the XML child order equal to the list index
                ' order.
                xmlElement.appendChild(xmlElementSetting)
            Next

            Return xmlElement
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when saving the template.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", expCom.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' this function is used to save the Continuous Flow parameters settings and add it to xml file 
    ''' </summary>
    ''' <param name="xmlDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveCFParameterSetting(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim xmlElementSetting As AnsurTypeLib.IXmlElement
        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try
            ' Same layout as the full breath parameter list, using the continuous flow object's
            ' ParameterList.
            xmlElement = xmlDocument.createElement("ParameterList")

            ' With a Count of 0 the element stays empty. Otherwise entry i becomes child i, which
            ' LoadCFParameteList relies on.
            For index As Integer = 0 To ContinuousFlowObject.ParameterSetting.ParameterList.Count - 1
                xmlElementSetting = xmlDocument.createElement("Parameter")
                xmlElementSetting.setAttribute("Key", ContinuousFlowObject.ParameterSetting.ParameterList(index).KeyName)
                xmlElementSetting.setAttribute("Selected", ContinuousFlowObject.ParameterSetting.ParameterList(index).Checked)
                xmlElementSetting.setAttribute("SetValue", ContinuousFlowObject.ParameterSetting.ParameterList(index).Settings)
                xmlElementSetting.setAttribute("DisplayUnit", ContinuousFlowObject.ParameterSetting.ParameterList(index).UnitSelectedID)

                xmlElement.appendChild(xmlElementSetting)
            Next

            Return xmlElement
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when saving the template.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", expCom.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function


    ''' <summary>
    ''' this function is used to save the full Breath Standard List settings and add it to xml file 
    ''' </summary>
    ''' <param name="xmlDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveFBStandardParameterSetting(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim xmlElementSetting As AnsurTypeLib.IXmlElement
        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try
            ' The standard list reuses the Parameter element name but carries only two attributes.
            xmlElement = xmlDocument.createElement("StandardParameterList")

            ' Entries are written in index order, and LoadFBStandardParameteList restores them to
            ' the same indexes.
            For index As Integer = 0 To FullBreathObject.ParameterSetting.StandardList.Count - 1
                xmlElementSetting = xmlDocument.createElement("Parameter")
                ' Only Key and DisplayUnit are saved, because those are the two values the
                ' standard list loader restores.
                xmlElementSetting.setAttribute("Key", FullBreathObject.ParameterSetting.StandardList(index).KeyName)
                xmlElementSetting.setAttribute("DisplayUnit", FullBreathObject.ParameterSetting.StandardList(index).UnitSelectedID)

                xmlElement.appendChild(xmlElementSetting)
            Next

            Return xmlElement
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when saving the template.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", expCom.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' this function is used to save the full Breath graph settings and add it to xml file 
    ''' </summary>
    ''' <param name="xmlDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveFBGraphSetting(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim xmlElementSetting As AnsurTypeLib.IXmlElement
        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try

            ' Uses two forms: grouped values become child elements with attributes, and single
            ' values become text children. LoadFBGraphSettings reads each value back in the same
            ' form.
            xmlElement = xmlDocument.createElement("GraphSettings")

            ' BreathToStack groups the stacking switch, its count and the StackVolumeApply choice
            ' in one element.
            xmlElementSetting = xmlDocument.createElement("BreathToStack")

            With xmlElementSetting
                .setAttribute("Selected", FullBreathObject.GraphSettings.StackedSetting.BreathToStack.Enabled)
                .setAttribute("Value", FullBreathObject.GraphSettings.StackedSetting.BreathToStack.Value)
                ' The StackVolumeApply value is saved under the attribute name
                ' BreathToStackCalculatedFor, which is the name the loader reads.
                .setAttribute("BreathToStackCalculatedFor", FullBreathObject.GraphSettings.StackedSetting.StackVolumeApply.Value)
            End With

            xmlElement.appendChild(xmlElementSetting)

            ' These text children are appended after BreathToStack. Their order has no effect on
            ' loading, because each one is looked up by name.
            With xmlElement
                .AppendTextElement("AutomaticSnapShot", FullBreathObject.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable)
                .AppendTextElement("SnapshotApply", FullBreathObject.GraphSettings.SnapShotSetting.SnapshotApply.Value)
                .AppendTextElement("EnableTrendGraph", FullBreathObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable)
            End With

            ' TrendPriod is the lookup name in all three graph loaders. It must stay the same on
            ' both the save and load sides for existing templates to load.
            xmlElementSetting = xmlDocument.createElement("TrendPriod")

            With xmlElementSetting
                .setAttribute("Selected", FullBreathObject.GraphSettings.TrendGraphSetting.TrendPeriod.Checked)
                .setAttribute("Hours", FullBreathObject.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.Value)
                .setAttribute("Minutes", FullBreathObject.GraphSettings.TrendGraphSetting.TrendPeriod.Minutes.Value)
                .setAttribute("Seconds", FullBreathObject.GraphSettings.TrendGraphSetting.TrendPeriod.Seconds.Value)
            End With


            xmlElement.appendChild(xmlElementSetting)

            ' SamplingPeriod has no hours. Its minutes come from the Minute property but are
            ' written as the Minutes attribute.
            xmlElementSetting = xmlDocument.createElement("SamplingPeriod")

            With xmlElementSetting
                .setAttribute("Selected", FullBreathObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Checked)
                .setAttribute("Minutes", FullBreathObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.Value)
                .setAttribute("Seconds", FullBreathObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.Value)
            End With

            xmlElement.appendChild(xmlElementSetting)

            ' NoofBreath is written only for full breath, and only LoadFBGraphSettings reads it
            ' back.
            xmlElementSetting = xmlDocument.createElement("NoofBreath")
            With xmlElementSetting
                .setAttribute("Selected", FullBreathObject.GraphSettings.TrendGraphSetting.NoOfBreath.Checked)
                .setAttribute("Value", FullBreathObject.GraphSettings.TrendGraphSetting.NoOfBreath.Value)
            End With

            xmlElement.appendChild(xmlElementSetting)

            Return xmlElement
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when saving the template.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", expCom.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' this function is used to save the Gas settings and add it to xml file 
    ''' </summary>
    ''' <param name="xmlDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveGasSetting(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim xmlElementSetting As AnsurTypeLib.IXmlElement
        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try
            ' Built entirely from PreferenceObject, so all three test types produce the same
            ' GasSettings content for the same preferences.
            xmlElement = xmlDocument.createElement("GasSettings")

            With xmlElement
                ' GasType and CorrectionMode come from the shared VTPlusMobile settings, while
                ' VT305GasType is stored separately. LoadGasSettings reads all three by these
                ' names.
                .AppendTextElement("GasType", PreferenceObject.GasSettingsField.VTPlusMobile.GasType.SetValue)
                .AppendTextElement("CorrectionMode", PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue)
                .AppendTextElement("VT305GasType", PreferenceObject.GasSettingsField.VT305.GasType.SetValue)
            End With


            ' The inspiratory and expiratory advanced gas values each become four attributes of
            ' one element. The attribute order does not matter, because LoadGasSettings reads them
            ' by name.
            xmlElementSetting = xmlDocument.createElement("InspiratoryGasSetting")

            With xmlElementSetting
                .setAttribute("Temperature", PreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.SetValue)
                .setAttribute("Viscosity", PreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.SetValue)
                .setAttribute("MolecularWeight", PreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.SetValue)
                .setAttribute("RelativeHumidity", PreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue)
            End With

            xmlElement.appendChild(xmlElementSetting)

            ' The expiratory element uses the same four attribute names as the inspiratory one.
            ' Only the element name tells the two apart on loading.
            xmlElementSetting = xmlDocument.createElement("ExpiratoryGasSetting")

            With xmlElementSetting
                .setAttribute("Temperature", PreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.SetValue)
                .setAttribute("Viscosity", PreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.SetValue)
                .setAttribute("MolecularWeight", PreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.SetValue)
                .setAttribute("RelativeHumidity", PreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue)
            End With

            xmlElement.appendChild(xmlElementSetting)

            Return xmlElement
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when saving the template.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", expCom.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function


    ''' <summary>
    ''' this function is used to save the Leak test parameter settings and add it to xml file 
    ''' </summary>
    ''' <param name="xmlDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveLTParameterSetting(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim xmlElementSetting As AnsurTypeLib.IXmlElement
        Dim xmlElement As AnsurTypeLib.IXmlElement
        Dim intLoopVar As Integer

        Try

            ' Uses the same ParameterList and Parameter names as the other tests, so the loader is
            ' chosen by test object, not by element name.
            xmlElement = xmlDocument.createElement("ParameterList")

            ' Iterates ParameterDetails from 0 to Count - 1. LoadLTParameterSettings later fills
            ' the same collection by the same index.
            For intLoopVar = 0 To LeakTestObject.ParameterSetting.ParameterList.ParameterDetails.Count - 1
                xmlElementSetting = xmlDocument.createElement("Parameter")

                xmlElementSetting.setAttribute("Key", LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(intLoopVar).KeyName)
                xmlElementSetting.setAttribute("Selected", LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(intLoopVar).Checked)
                xmlElementSetting.setAttribute("SetValue", LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(intLoopVar).Settings)
                xmlElementSetting.setAttribute("DisplayUnit", LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(intLoopVar).UnitSelectedID)

                xmlElement.appendChild(xmlElementSetting)
            Next

            Return xmlElement
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when saving the template.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", expCom.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' this function is used to save the Leak test graph settings and add it to xml file 
    ''' </summary>
    ''' <param name="xmlDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveLTGraphSetting(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim xmlElementSetting As AnsurTypeLib.IXmlElement
        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try
            ' Same layout as the continuous flow graph section: snapshot and trend switches as
            ' text children, then TrendPriod and SamplingPeriod elements, with no BreathToStack or
            ' NoofBreath.
            xmlElement = xmlDocument.createElement("GraphSettings")

            With xmlElement
                .AppendTextElement("AutomaticSnapShot", LeakTestObject.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable)
                .AppendTextElement("SnapshotApply", LeakTestObject.GraphSettings.SnapShotSetting.SnapshotApply.Value)
                .AppendTextElement("EnableTrendGraph", LeakTestObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable)
            End With

            ' Uses the same TrendPriod name that LoadLTGraphSettings looks up.
            xmlElementSetting = xmlDocument.createElement("TrendPriod")

            With xmlElementSetting
                .setAttribute("Selected", LeakTestObject.GraphSettings.TrendGraphSetting.TrendPeriod.Checked)
                .setAttribute("Hours", LeakTestObject.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.Value)
                .setAttribute("Minutes", LeakTestObject.GraphSettings.TrendGraphSetting.TrendPeriod.Minutes.Value)
                .setAttribute("Seconds", LeakTestObject.GraphSettings.TrendGraphSetting.TrendPeriod.Seconds.Value)
            End With


            xmlElement.appendChild(xmlElementSetting)

            xmlElementSetting = xmlDocument.createElement("SamplingPeriod")

            With xmlElementSetting
                .setAttribute("Selected", LeakTestObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Checked)
                .setAttribute("Minutes", LeakTestObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.Value)
                .setAttribute("Seconds", LeakTestObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.Value)
            End With

            xmlElement.appendChild(xmlElementSetting)

            Return xmlElement
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when saving the template.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", expCom.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' this function is used to save the Continuous flow test graph settings and add it to xml file 
    ''' </summary>
    ''' <param name="xmlDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveCFGraphSetting(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Dim xmlElementSetting As AnsurTypeLib.IXmlElement
        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try
            ' Same layout as the leak graph section, taking its values from the continuous flow
            ' object.
            xmlElement = xmlDocument.createElement("GraphSettings")

            With xmlElement
                .AppendTextElement("AutomaticSnapShot", ContinuousFlowObject.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable)
                .AppendTextElement("SnapshotApply", ContinuousFlowObject.GraphSettings.SnapShotSetting.SnapshotApply.Value)
                .AppendTextElement("EnableTrendGraph", ContinuousFlowObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable)
            End With

            ' The name has to match the one LoadCFGraphSettings looks up.
            xmlElementSetting = xmlDocument.createElement("TrendPriod")

            With xmlElementSetting
                .setAttribute("Selected", ContinuousFlowObject.GraphSettings.TrendGraphSetting.TrendPeriod.Checked)
                .setAttribute("Hours", ContinuousFlowObject.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.Value)
                .setAttribute("Minutes", ContinuousFlowObject.GraphSettings.TrendGraphSetting.TrendPeriod.Minutes.Value)
                .setAttribute("Seconds", ContinuousFlowObject.GraphSettings.TrendGraphSetting.TrendPeriod.Seconds.Value)
            End With


            xmlElement.appendChild(xmlElementSetting)

            xmlElementSetting = xmlDocument.createElement("SamplingPeriod")

            With xmlElementSetting
                .setAttribute("Selected", ContinuousFlowObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Checked)
                .setAttribute("Minutes", ContinuousFlowObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.Value)
                .setAttribute("Seconds", ContinuousFlowObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.Value)
            End With

            xmlElement.appendChild(xmlElementSetting)

            Return xmlElement
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when saving the template.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", expCom.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function

#End Region


#Region "To Load the settings "

    ''' <summary>
    ''' this function is used to load the Full Breath test settings
    ''' </summary>
    ''' <param name="inputXmlElement"></param>
    ''' <remarks></remarks>
    Private Sub LoadFBTestSettings(ByVal inputXmlElement As AnsurTypeLib.IXmlElement)

        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try

            ' inputXmlElement is used without a Nothing check, so the caller must pass a
            ' DeviceSetting element. Each child is optional and its value is left alone when
            ' FindFirst gives Nothing.
            xmlElement = inputXmlElement.FindFirst("Hours")
            ' The duration and Indefinite text are assigned directly. The preference fields below
            ' pass through Val first.
            If Not xmlElement Is Nothing Then FullBreathObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = xmlElement.Text

            xmlElement = inputXmlElement.FindFirst("Minutes")
            If Not xmlElement Is Nothing Then FullBreathObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = xmlElement.Text

            xmlElement = inputXmlElement.FindFirst("Seconds")
            If Not xmlElement Is Nothing Then FullBreathObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = xmlElement.Text

            xmlElement = inputXmlElement.FindFirst("Indefinite")
            If Not xmlElement Is Nothing Then FullBreathObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked = xmlElement.Text

            xmlElement = inputXmlElement.FindFirst("FlowPortSelected")
            ' Val turns the stored text back into a number. Text with no leading digits gives 0,
            ' so non-numeric text sets the port to 0 instead of raising an error.
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("PressurePortSelected")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = Val(xmlElement.Text)

            ' The load order differs from the save order. This has no effect, because every child
            ' is found by name.
            xmlElement = inputXmlElement.FindFirst("VTPlusBreathDetectionMode")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.BreathDetectMode.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VTPlusZeroingMode")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VTMobileZeroingMode")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VTPlusTidalVolume")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.TidalVolume.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VTMobileTidalVolume")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTMobile.TidalVolume.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("BreathDetectThreshold")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue = Val(xmlElement.Text)

            ' The VT305 values are read under the Tag-suffixed names that SaveFBTestSetting and
            ' SaveCFTestSetting write.
            xmlElement = inputXmlElement.FindFirst("VT305ZeroingModeTag")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VT305.ZeroingMode.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VT305TidalVolumeTag")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VT305.TidalVolume.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VT305PressurePortTag")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VT305FlowPortTag")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.SetValue = Val(xmlElement.Text)
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' this function is used to load the Continous flow test settings
    ''' </summary>
    ''' <param name="inputXmlElement"></param>
    ''' <remarks></remarks>
    Private Sub LoadCFTestSettings(ByVal inputXmlElement As AnsurTypeLib.IXmlElement)

        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try

            ' Reads the same names as LoadFBTestSettings. Only the duration target differs, and it
            ' has the same precondition that its argument is not Nothing.
            xmlElement = inputXmlElement.FindFirst("Hours")
            If Not xmlElement Is Nothing Then ContinuousFlowObject.TestSettings.ExecutionTime.TestDuration.Hours.SetValue = xmlElement.Text

            xmlElement = inputXmlElement.FindFirst("Minutes")
            If Not xmlElement Is Nothing Then ContinuousFlowObject.TestSettings.ExecutionTime.TestDuration.Minutes.SetValue = xmlElement.Text

            xmlElement = inputXmlElement.FindFirst("Seconds")
            If Not xmlElement Is Nothing Then ContinuousFlowObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue = xmlElement.Text

            xmlElement = inputXmlElement.FindFirst("Indefinite")
            If Not xmlElement Is Nothing Then ContinuousFlowObject.TestSettings.ExecutionTime.TestDuration.Indefinite.Checked = xmlElement.Text

            ' The port and mode values go into PreferenceObject, so they are shared with whatever
            ' other test uses the same preferences.
            xmlElement = inputXmlElement.FindFirst("FlowPortSelected")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.FlowPort.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("PressurePortSelected")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.PressurePort.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VTPlusBreathDetectionMode")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.BreathDetectMode.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VTPlusZeroingMode")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.ZeroingMode.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VTMobileZeroingMode")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTMobile.ZeroingMode.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VTPlusTidalVolume")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.TidalVolume.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VTMobileTidalVolume")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTMobile.TidalVolume.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("BreathDetectThreshold")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VTPlus.BreathDetectThreshold.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VT305ZeroingModeTag")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VT305.ZeroingMode.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VT305TidalVolumeTag")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VT305.TidalVolume.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VT305PressurePortTag")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VT305.PressurePort.SetValue = Val(xmlElement.Text)

            xmlElement = inputXmlElement.FindFirst("VT305FlowPortTag")
            If Not xmlElement Is Nothing Then PreferenceObject.VentilatorTestSettingsField.VT305.FlowPort.SetValue = Val(xmlElement.Text)

        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' this function is used to load the fullbreath Parameter Settings
    ''' </summary>
    ''' <param name="inputXmlElement"></param>
    ''' <remarks></remarks>
    Private Sub LoadFBParameterSettings(ByVal inputXmlElement As AnsurTypeLib.IXmlElement)

        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try
            ' A missing ParameterSettings section leaves all three values unchanged.
            If Not inputXmlElement Is Nothing Then
                xmlElement = inputXmlElement.FindFirst("PredefinedSetting")

                ' Val turns the text into a number. For example, the text "1" restores
                ' DefaultValue 1, while an empty text sets it to 0.
                If Not xmlElement Is Nothing Then FullBreathObject.ParameterSetting.PredefinedSetting.DefaultValue = Val(xmlElement.Text)


                xmlElement = inputXmlElement.FindFirst("ParameterView")

                If Not xmlElement Is Nothing Then FullBreathObject.ParameterSetting.ParameterView.DefaultValue = Val(xmlElement.Text)

                xmlElement = inputXmlElement.FindFirst("LimitsApplyTo")
                ' LimitsApplyTo is read here for full breath, while the leak test reads it from
                ' DeviceSetting.
                If Not xmlElement Is Nothing Then FullBreathObject.ParameterSetting.LimitsApply.Value = Val(xmlElement.Text)


            End If

        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' this function is used to load the Continuos Flow test Parameter Settings
    ''' </summary>
    ''' <param name="inputXmlElement"></param>
    ''' <remarks></remarks>
    Private Sub LoadCFParameterSettings(ByVal inputXmlElement As AnsurTypeLib.IXmlElement)


        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try
            ' A missing section leaves LimitsApply unchanged.
            If Not inputXmlElement Is Nothing Then

                xmlElement = inputXmlElement.FindFirst("LimitsApplyTo")
                If Not xmlElement Is Nothing Then ContinuousFlowObject.ParameterSetting.LimitsApply.Value = Val(xmlElement.Text)


            End If

        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' this function is used to load the Parameter List 
    ''' </summary>
    ''' <param name="inputXmlElement"></param>
    ''' <remarks></remarks>
    Private Sub LoadFBParameteList(ByVal inputXmlElement As AnsurTypeLib.IXmlElement)
        Dim xmlElement As AnsurTypeLib.IXmlElement
        ' Indexes both the XML children and the parameter list, tying each child to the entry at
        ' the same position.
        Dim numCount As Integer

        Try
            If Not inputXmlElement Is Nothing Then
                ' Runs over every child node, from 0 to length - 1. With 3 children it writes
                ' entries 0, 1 and 2. The parameter list must already hold at least that many
                ' entries, because items are assigned by index, not added.
                For numCount = 0 To inputXmlElement.childNodes.length - 1
                    ' Children are taken by position and are not filtered by element name.
                    xmlElement = inputXmlElement.childNodes.item(numCount)

                    If Not xmlElement Is Nothing Then
                        ' KeyName is overwritten from the file, so after loading each entry
                        ' carries the key that was saved at its position.
                        FullBreathObject.ParameterSetting.ParameterList(numCount).Checked = xmlElement.getAttribute("Selected")
                        FullBreathObject.ParameterSetting.ParameterList(numCount).KeyName = xmlElement.getAttribute("Key")
                        FullBreathObject.ParameterSetting.ParameterList(numCount).Settings = xmlElement.getAttribute("SetValue")
                        FullBreathObject.ParameterSetting.ParameterList(numCount).UnitSelectedID = xmlElement.getAttribute("DisplayUnit")
                    End If
                Next
            End If

        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' this function is used to load the Parameter List 
    ''' </summary>
    ''' <param name="inputXmlElement"></param>
    ''' <remarks></remarks>
    Private Sub LoadCFParameteList(ByVal inputXmlElement As AnsurTypeLib.IXmlElement)
        Dim xmlElement As AnsurTypeLib.IXmlElement
        Dim numCount As Integer

        Try
            If Not inputXmlElement Is Nothing Then
                ' Same positional rule as the full breath list: child i fills entry i, so the
                ' continuous flow list must already have enough entries.
                For numCount = 0 To inputXmlElement.childNodes.length - 1
                    xmlElement = inputXmlElement.childNodes.item(numCount)

                    If Not xmlElement Is Nothing Then
                        ContinuousFlowObject.ParameterSetting.ParameterList(numCount).Checked = xmlElement.getAttribute("Selected")
                        ContinuousFlowObject.ParameterSetting.ParameterList(numCount).KeyName = xmlElement.getAttribute("Key")
                        ContinuousFlowObject.ParameterSetting.ParameterList(numCount).Settings = xmlElement.getAttribute("SetValue")
                        ContinuousFlowObject.ParameterSetting.ParameterList(numCount).UnitSelectedID = xmlElement.getAttribute("DisplayUnit")
                    End If
                Next
            End If

        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' this function is used to load the Standard List
    ''' </summary>
    ''' <param name="inputXmlElement"></param>
    ''' <remarks></remarks>
    Private Sub LoadFBStandardParameteList(ByVal inputXmlElement As AnsurTypeLib.IXmlElement)
        Dim xmlElement As AnsurTypeLib.IXmlElement
        Dim numCount As Integer

        Try
            If Not inputXmlElement Is Nothing Then
                ' Child i fills StandardList entry i, so the standard list must already hold at
                ' least as many entries as there are children.
                For numCount = 0 To inputXmlElement.childNodes.length - 1
                    xmlElement = inputXmlElement.childNodes.item(numCount)

                    If Not xmlElement Is Nothing Then
                        ' Only the key and display unit are restored, matching the two attributes
                        ' SaveFBStandardParameterSetting writes.
                        FullBreathObject.ParameterSetting.StandardList(numCount).KeyName = xmlElement.getAttribute("Key")
                        FullBreathObject.ParameterSetting.StandardList(numCount).UnitSelectedID = xmlElement.getAttribute("DisplayUnit")
                    End If
                Next
            End If
        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' this function is used to laod the graph setting for full breath
    ''' </summary>
    ''' <param name="inputXmlElement"></param>
    ''' <remarks></remarks>
    Private Sub LoadFBGraphSettings(ByVal inputXmlElement As AnsurTypeLib.IXmlElement)
        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try

            ' A missing GraphSettings section leaves every graph value unchanged. Within the
            ' section, each part is also optional.
            If Not inputXmlElement Is Nothing Then

                xmlElement = inputXmlElement.FindFirst("BreathToStack")

                If Not xmlElement Is Nothing Then
                    ' These attributes are assigned without Val, unlike SnapshotApply below, which
                    ' is read from text through Val.
                    FullBreathObject.GraphSettings.StackedSetting.BreathToStack.Enabled = xmlElement.getAttribute("Selected")
                    FullBreathObject.GraphSettings.StackedSetting.BreathToStack.Value = xmlElement.getAttribute("Value")
                    FullBreathObject.GraphSettings.StackedSetting.StackVolumeApply.Value = xmlElement.getAttribute("BreathToStackCalculatedFor")
                End If

                xmlElement = inputXmlElement.FindFirst("AutomaticSnapShot")
                ' AutomaticSnapShot and EnableTrendGraph are text children assigned directly,
                ' without conversion.
                If Not xmlElement Is Nothing Then FullBreathObject.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable = xmlElement.Text

                xmlElement = inputXmlElement.FindFirst("SnapshotApply")
                If Not xmlElement Is Nothing Then FullBreathObject.GraphSettings.SnapShotSetting.SnapshotApply.Value = Val(xmlElement.Text)

                xmlElement = inputXmlElement.FindFirst("EnableTrendGraph")
                If Not xmlElement Is Nothing Then FullBreathObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable = xmlElement.Text

                ' Looked up by the same TrendPriod name that SaveFBGraphSetting writes.
                xmlElement = inputXmlElement.FindFirst("TrendPriod")

                If Not xmlElement Is Nothing Then
                    FullBreathObject.GraphSettings.TrendGraphSetting.TrendPeriod.Checked = xmlElement.getAttribute("Selected")
                    FullBreathObject.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.Value = xmlElement.getAttribute("Hours")
                    FullBreathObject.GraphSettings.TrendGraphSetting.TrendPeriod.Minutes.Value = xmlElement.getAttribute("Minutes")
                    FullBreathObject.GraphSettings.TrendGraphSetting.TrendPeriod.Seconds.Value = xmlElement.getAttribute("Seconds")
                End If

                xmlElement = inputXmlElement.FindFirst("SamplingPeriod")

                If Not xmlElement Is Nothing Then
                    FullBreathObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Checked = xmlElement.getAttribute("Selected")
                    ' The Minutes attribute goes into the Minute property, the reverse of the
                    ' mapping used when saving.
                    FullBreathObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.Value = xmlElement.getAttribute("Minutes")
                    FullBreathObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.Value = xmlElement.getAttribute("Seconds")
                End If

                ' NoofBreath is optional. A template without it keeps the current breath count
                ' settings.
                xmlElement = inputXmlElement.FindFirst("NoofBreath")
                If Not xmlElement Is Nothing Then
                    FullBreathObject.GraphSettings.TrendGraphSetting.NoOfBreath.Checked = xmlElement.getAttribute("Selected")
                    FullBreathObject.GraphSettings.TrendGraphSetting.NoOfBreath.Value = xmlElement.getAttribute("Value")
                End If
            End If

        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' this function is used to load the graph setting for Cont Flow test
    ''' </summary>
    ''' <param name="inputXmlElement"></param>
    ''' <remarks></remarks>
    Private Sub LoadCFGraphSettings(ByVal inputXmlElement As AnsurTypeLib.IXmlElement)
        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try

            ' Reads the same parts as the full breath graph loader except BreathToStack and
            ' NoofBreath. Each part stays unchanged when it is missing.
            If Not inputXmlElement Is Nothing Then

                xmlElement = inputXmlElement.FindFirst("AutomaticSnapShot")
                If Not xmlElement Is Nothing Then ContinuousFlowObject.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable = xmlElement.Text

                xmlElement = inputXmlElement.FindFirst("SnapshotApply")
                If Not xmlElement Is Nothing Then ContinuousFlowObject.GraphSettings.SnapShotSetting.SnapshotApply.Value = Val(xmlElement.Text)

                xmlElement = inputXmlElement.FindFirst("EnableTrendGraph")
                If Not xmlElement Is Nothing Then ContinuousFlowObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable = xmlElement.Text

                xmlElement = inputXmlElement.FindFirst("TrendPriod")

                If Not xmlElement Is Nothing Then
                    ContinuousFlowObject.GraphSettings.TrendGraphSetting.TrendPeriod.Checked = xmlElement.getAttribute("Selected")
                    ContinuousFlowObject.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.Value = xmlElement.getAttribute("Hours")
                    ContinuousFlowObject.GraphSettings.TrendGraphSetting.TrendPeriod.Minutes.Value = xmlElement.getAttribute("Minutes")
                    ContinuousFlowObject.GraphSettings.TrendGraphSetting.TrendPeriod.Seconds.Value = xmlElement.getAttribute("Seconds")
                End If

                xmlElement = inputXmlElement.FindFirst("SamplingPeriod")

                If Not xmlElement Is Nothing Then
                    ContinuousFlowObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Checked = xmlElement.getAttribute("Selected")
                    ContinuousFlowObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.Value = xmlElement.getAttribute("Minutes")
                    ContinuousFlowObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.Value = xmlElement.getAttribute("Seconds")
                End If
            End If

        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' this function is used to load the gas setting
    ''' </summary>
    ''' <param name="inputXmlElement"></param>
    ''' <remarks></remarks>
    Private Sub LoadGasSettings(ByVal inputXmlElement As AnsurTypeLib.IXmlElement)
        Dim XmlElement As AnsurTypeLib.IXmlElement

        Try
            ' Writes into PreferenceObject, which LoadSettings has already checked for Nothing. A
            ' missing GasSettings section leaves all gas values unchanged.
            If Not inputXmlElement Is Nothing Then
                XmlElement = inputXmlElement.FindFirst("GasType")

                ' The gas type and correction mode text are assigned without Val.
                If Not XmlElement Is Nothing Then PreferenceObject.GasSettingsField.VTPlusMobile.GasType.SetValue = XmlElement.Text

                XmlElement = inputXmlElement.FindFirst("CorrectionMode")

                If Not XmlElement Is Nothing Then PreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue = XmlElement.Text

                XmlElement = inputXmlElement.FindFirst("VT305GasType")

                If Not XmlElement Is Nothing Then PreferenceObject.GasSettingsField.VT305.GasType.SetValue = XmlElement.Text

                ' The four advanced values are assigned in a different order than they were saved.
                ' Each is fetched by attribute name, so the order does not matter.
                XmlElement = inputXmlElement.FindFirst("InspiratoryGasSetting")
                If Not XmlElement Is Nothing Then
                    PreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.SetValue = XmlElement.getAttribute("Temperature")
                    PreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.SetValue = XmlElement.getAttribute("MolecularWeight")
                    PreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue = XmlElement.getAttribute("RelativeHumidity")
                    PreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.SetValue = XmlElement.getAttribute("Viscosity")
                End If

                ' Found by element name, so the inspiratory and expiratory values cannot be
                ' swapped even though they share attribute names.
                XmlElement = inputXmlElement.FindFirst("ExpiratoryGasSetting")

                If Not XmlElement Is Nothing Then
                    PreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.SetValue = XmlElement.getAttribute("Temperature")
                    PreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.SetValue = XmlElement.getAttribute("MolecularWeight")
                    PreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue = XmlElement.getAttribute("RelativeHumidity")
                    PreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.SetValue = XmlElement.getAttribute("Viscosity")
                End If
            End If

        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' this function is used to load leak test Parameter Settings
    ''' </summary>
    ''' <param name="inputXmlElement"></param>
    ''' <remarks></remarks>
    Private Sub LoadLTParameterSettings(ByVal inputXmlElement As AnsurTypeLib.IXmlElement)
        Dim xmlElement As AnsurTypeLib.IXmlElement
        Dim numCount As Integer

        Try
            If Not inputXmlElement Is Nothing Then
                ' Child i fills ParameterDetails entry i, so the collection must already hold at
                ' least as many entries as there are children.
                For numCount = 0 To inputXmlElement.childNodes.length - 1
                    xmlElement = inputXmlElement.childNodes.item(numCount)

                    If Not xmlElement Is Nothing Then
                        ' All four saved attributes are restored, including KeyName, so each entry
                        ' takes the key saved at its position.
                        LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(numCount).Checked = xmlElement.getAttribute("Selected")
                        LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(numCount).KeyName = xmlElement.getAttribute("Key")
                        LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(numCount).Settings = xmlElement.getAttribute("SetValue")
                        LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(numCount).UnitSelectedID = xmlElement.getAttribute("DisplayUnit")
                    End If
                Next
            End If

        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' this function is used to load the leak test graph settings
    ''' </summary>
    ''' <param name="inputXmlElement"></param>
    ''' <remarks></remarks>
    Private Sub LoadLTGraphSettings(ByVal inputXmlElement As AnsurTypeLib.IXmlElement)
        Dim xmlElement As AnsurTypeLib.IXmlElement

        Try

            ' A missing GraphSettings section leaves the leak graph values unchanged, and each
            ' part inside is optional.
            If Not inputXmlElement Is Nothing Then


                xmlElement = inputXmlElement.FindFirst("AutomaticSnapShot")
                If Not xmlElement Is Nothing Then LeakTestObject.GraphSettings.SnapShotSetting.AutomaticSnapShot.Enable = xmlElement.Text

                xmlElement = inputXmlElement.FindFirst("SnapshotApply")
                If Not xmlElement Is Nothing Then LeakTestObject.GraphSettings.SnapShotSetting.SnapshotApply.Value = Val(xmlElement.Text)

                xmlElement = inputXmlElement.FindFirst("EnableTrendGraph")
                If Not xmlElement Is Nothing Then LeakTestObject.GraphSettings.TrendGraphSetting.TrendGraph.Enable = xmlElement.Text

                xmlElement = inputXmlElement.FindFirst("TrendPriod")

                If Not xmlElement Is Nothing Then
                    LeakTestObject.GraphSettings.TrendGraphSetting.TrendPeriod.Checked = xmlElement.getAttribute("Selected")
                    LeakTestObject.GraphSettings.TrendGraphSetting.TrendPeriod.Hours.Value = xmlElement.getAttribute("Hours")
                    LeakTestObject.GraphSettings.TrendGraphSetting.TrendPeriod.Minutes.Value = xmlElement.getAttribute("Minutes")
                    LeakTestObject.GraphSettings.TrendGraphSetting.TrendPeriod.Seconds.Value = xmlElement.getAttribute("Seconds")
                End If

                ' The SamplingPeriod minutes go into the Minute property, as in the other graph
                ' loaders.
                xmlElement = inputXmlElement.FindFirst("SamplingPeriod")

                If Not xmlElement Is Nothing Then
                    LeakTestObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Checked = xmlElement.getAttribute("Selected")
                    LeakTestObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Minute.Value = xmlElement.getAttribute("Minutes")
                    LeakTestObject.GraphSettings.TrendGraphSetting.SamplingPeriod.Seconds.Value = xmlElement.getAttribute("Seconds")
                End If
            End If

        Catch gasFlowEx As Common.GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gasFlowEx.StackTrace)
            Throw
        Catch expCom As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", expCom.StackTrace)
            Throw
        Catch exp As System.Exception
            LogError("Exception when loading the user control.", exp.StackTrace)
            Throw
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' To log the exception to common log file
    ''' </summary>
    ''' <param name="text"></param>
    ''' <param name="exception"></param>
    ''' <param name="messageType"></param>
    ''' <remarks></remarks>
    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional messageType As Common.EnumMessageType = Common.EnumMessageType.ApplicationError)
        ' Builds one log entry and hands it to Common.LogClass.LogMessages, with this instance as
        ' the source.
        Try
            Dim sbException As StringBuilder = New StringBuilder()
            ' Append adds no line break, so the stack trace follows the text directly, and
            ' AppendLine places the break after the trace.
            sbException.Append(text)

            'Exception need to be inserted in the next line for the proper error log format
            sbException.AppendLine(exception)
            ' messageType defaults to ApplicationError, and no call in this class passes another
            ' value.
            Common.LogClass.LogMessages(Me, sbException.ToString(), messageType)
        Catch exp As System.Exception
            ' A failure while writing the log is traced, and then rethrown.
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & exp.StackTrace)
            ' Rethrowing here leaves the caller's Catch block before its own Throw runs. The
            ' caller then propagates the logging failure in place of the exception it caught.
            Throw
        End Try
    End Sub

End Class

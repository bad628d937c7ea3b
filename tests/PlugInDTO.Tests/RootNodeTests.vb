Imports System.IO
Imports System.Linq
Imports System.Xml
Imports System.Xml.Serialization
Imports PlugInDTO
Imports Xunit

Public Class RootNodeTests

    ' Reads a root node the way Common.XmlParser.ReadFromXml does, writes it back with the same
    ' serializer and reads that text again.
    Private Shared Function RoundTrip(Of T)(ByVal xpath As String) As T
        Dim doc As New XmlDocument()
        doc.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RootNodes.xml"))
        Dim serializer As New XmlSerializer(GetType(T))
        Dim read As T = CType(serializer.Deserialize(New XmlNodeReader(doc.SelectSingleNode(xpath))), T)
        Dim written As New StringWriter()
        serializer.Serialize(written, read)
        Return CType(serializer.Deserialize(New StringReader(written.ToString())), T)
    End Function

    <Fact>
    Public Sub RootNodesKeepTheirSubSettingsThroughXmlSerializer()
        Dim preference As Preference = RoundTrip(Of Preference)("/DeviceCommunication/Devices/Device/Preference")
        Dim settings As IPreference = preference
        Assert.Equal(CByte(2), settings.UnitSettingsField.FlowUnit.SetValue)
        Assert.Equal("L/s", preference.UnitSettings.FlowUnit.UnitName(1).DisplayName)
        Assert.Equal("Ventilator", settings.VentilatorTestSettingsField.DisplayName)
        Assert.Equal("Gas", settings.GasSettingsField.DisplayName)
        Assert.Equal("Advanced", settings.AdvanceGasSettingsField.DisplayName)

        Dim test As IContinuousFlowTest = RoundTrip(Of ContinuousFlowTest)("/DeviceCommunication/Devices/Device/TestElements/ContinuousFlowTest")
        Assert.Equal({"FLOW", "VOLUME"}, test.ParameterSetting.ParameterList.Select(Function(p) p.KeyName).ToArray())
        Assert.True(test.ParameterSetting.ParameterList(0).Checked)
        Assert.Equal(CByte(1), test.ParameterSetting.LimitsApply.ApplyTo(0).id)
        Assert.Equal(1, test.TestSettings.ExecutionTime.TestDuration.Hours.SetValue)
        Assert.Equal("3000", test.GetListItem()(0).ID)
    End Sub

End Class

Imports System.IO
Imports System.Xml
Imports Microsoft.Win32
Imports Xunit

Public Class XmlParserTests

    ' ValidateXml keeps the registry text up to its last backslash, as the host writes it; Mono reads
    ' the backslashes as folder separators under MONO_IOMAP=all (test.runsettings).
    Private Shared Function PointRegistryAtNewFolder() As String
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Registry.CurrentUser.CreateSubKey("Software\Fluke\ansur\VTPlus").SetValue("Configuration", folder & "\ansur.ini")
        Return Path.Combine(folder, "GasFlowAnalyzerMaster.xml")
    End Function

    <Fact>
    Public Sub ShippedFileValidatesAndEachRootNodeReadsIntoItsClass()
        Dim masterFile As String = PointRegistryAtNewFolder()
        Assert.True(New Common.XmlParser().ValidateXml())
        Assert.True(File.Exists(masterFile))

        Dim log = CType(Common.XmlParser.ReadFromXml("/DeviceCommunication/logInfo", New PlugInDTO.logInfo), PlugInDTO.logInfo)
        Assert.Equal("VTPlus.log", log.fileName)
        Dim settings = CType(Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/DeviceSettings", New PlugInDTO.DeviceSettings), PlugInDTO.DeviceSettings)
        Assert.Equal("G", settings.PingCommand.cmd)
        Dim graph = CType(Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/GraphValues", New PlugInDTO.GraphValues), PlugInDTO.GraphValues)
        Assert.Equal("5;6", graph.FLow.ByteIndex)
        Dim preference = CType(Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference", New PlugInDTO.Preference), PlugInDTO.Preference)
        Assert.NotNull(preference.UnitSettings.FlowUnit)
        Dim fullBreath = CType(Common.XmlParser.ReadFromXml(Common.PlugInConstants.FullBreathNodeName, New PlugInDTO.FullBreathParameterTest), PlugInDTO.FullBreathParameterTest)
        Assert.Equal("1000", fullBreath.ListItems(0).ID)
        Dim leak = CType(Common.XmlParser.ReadFromXml(Common.PlugInConstants.LeakNodeName, New PlugInDTO.LeakTest), PlugInDTO.LeakTest)
        Assert.Equal("2000", leak.ListItems(0).ID)
        Dim flow = CType(Common.XmlParser.ReadFromXml(Common.PlugInConstants.ContinuousFlowNodeName, New PlugInDTO.ContinuousFlowTest), PlugInDTO.ContinuousFlowTest)
        Assert.Equal("3000", flow.ListItems(0).ID)
        Dim guide = CType(Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/TestGuideDisplay", New PlugInDTO.TestGuideDisplay), PlugInDTO.TestGuideDisplay)
        Assert.NotNull(guide.Waveform)
        For Each node As Object() In {
                New Object() {"UnitSettings", New PlugInDTO.UnitSettings},
                New Object() {"VentilatorTestSettings", New PlugInDTO.VentilatorTestSettings},
                New Object() {"GasSettings", New PlugInDTO.GasSettings},
                New Object() {"AdvanceGasSettings", New PlugInDTO.AdvanceGasSettings},
                New Object() {"GasCalculator", New PlugInDTO.GasCalculator}}
            Dim read As Object = Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference/" & CStr(node(0)), node(1))
            Assert.NotSame(node(1), read)
        Next
    End Sub

    <Fact>
    Public Sub BrokenFileIsRefused()
        Dim masterFile As String = PointRegistryAtNewFolder()
        File.WriteAllText(masterFile, "<DeviceCommunication><Devices /></DeviceCommunication>")
        Assert.Throws(Of XmlException)(Function() New Common.XmlParser().ValidateXml())
    End Sub
End Class

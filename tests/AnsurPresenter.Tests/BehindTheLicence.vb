Imports System.Collections.ObjectModel
Imports System.IO
Imports AnsurTypeLib
Imports Xunit

' The plug-in's statics (data service, master file, limit lists) are shared: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The licence check refuses (PlugInEntry.Tests): the tests begin behind it, with what
' BasePlugInPresenter.Initialize and BasePlugIn.CreateTest build after it, on the keys the example
' host writes.
Friend Module BehindTheLicence

    Private ReadOnly folder As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
    Private builtContainer As ITestContainer

    Public Property Setup As SetupPresenter

    Public Function Container() As ITestContainer
        If builtContainer Is Nothing Then
            ExampleHost.HostRegistry.Write(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "Master"), Path.Combine(folder, "VTPlus.mpc"), "English")
            Assert.True(New Common.XmlParser().ValidateXml())
            Setup = New SetupPresenter()
            Setup.Initialize()
            Dim service As PlugInBO.DataService = PlugInBO.DataService.DataServiceObject
            service.LoadXml(Setup.FileName)
            Dim elements As New Collection(Of ITestElement)
            For index As Integer = 0 To service.GetTestCount - 1
                elements.Add(New TestElementPresenter())
            Next
            builtContainer = service.ReadConfigFile(elements)
        End If
        Return builtContainer
    End Function

    ' A clone of the container's test with the master file's preference and test defaults.
    Public Function NewTest(ByVal id As Integer) As ITestElement
        Dim test As ITestElement = Container().FindElement(id).Clone()
        Dim configuration As ConfigPresenter = CType(test.Configuration, ConfigPresenter)
        Dim preference As Object = Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference", New PlugInDTO.Preference)
        If id = 1000 Then
            configuration.LoadDefaultSetting(preference, Common.XmlParser.ReadFromXml(Common.PlugInConstants.FullBreathNodeName, New PlugInDTO.FullBreathParameterTest))
        ElseIf id = 2000 Then
            configuration.LoadDefaultSetting(preference, Common.XmlParser.ReadFromXml(Common.PlugInConstants.LeakNodeName, New PlugInDTO.LeakTest))
        Else
            configuration.LoadDefaultSetting(preference, Common.XmlParser.ReadFromXml(Common.PlugInConstants.ContinuousFlowNodeName, New PlugInDTO.ContinuousFlowTest))
        End If
        CType(test.Limits, LimitPresenter).LoadDefaultSetting(configuration)
        ' The first default setting builds a setup view on a thread of its own; the views are
        ' drawn one at a time, so the test waits for it as CreateDialog does.
        Do Until ConfigPresenter.IsCustomSetupInitializeFinished
            Threading.Thread.Sleep(5)
        Loop
        Return test
    End Function

    ' A full-breath result as TestElementPresenter's DefineParameters and CreateResultObject make
    ' it: the test's standard parameters as waveform parameters, its checked ones as trend
    ' parameters, and the predefined trend of its graph settings.
    Public Function NewResult(ByVal test As ITestElement) As ResultPresenter
        Dim configuration As ConfigPresenter = CType(test.Configuration, ConfigPresenter)
        Dim parameters As New Graph.BEParameterList
        parameters.TestID = test.TestID
        For Each parameter As Object In configuration.FullBreathObject.ParameterSetting.StandardList
            parameters.AddParameter(parameter.DisplayName, parameter.KeyName, parameter.UnitSelected, Graph.BEParameterDetails.VTParameterType.Waveform)
        Next
        For Each parameter As Object In configuration.FullBreathObject.ParameterSetting.ParameterList
            If parameter.Checked Then
                parameters.AddParameter(parameter.DisplayName, parameter.KeyName, parameter.UnitSelected, Graph.BEParameterDetails.VTParameterType.Trend)
            End If
        Next
        parameters.TrendPreDefinedSettings = New Graph.BEPreDefinedTrendSettings()
        parameters.TrendPreDefinedSettings.InitializeTrendSettings(test.TestID, configuration.FullBreathObject.GraphSettings.TrendGraphSetting)
        Dim result As New ResultPresenter()
        result.Initialize(configuration, CType(test.Limits, LimitPresenter), parameters)
        result.CommentVisible = True
        Return result
    End Function

End Module

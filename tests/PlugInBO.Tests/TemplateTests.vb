Imports System.Collections.ObjectModel
Imports System.IO
Imports AnsurTypeLib
Imports ansurCore
Imports Common
Imports PlugInBO
Imports Xunit

' The plug-in's tests as BasePlugInPresenter.Initialize reads them past the licence check.
Public Class TemplateTests

    Private ReadOnly service As DataService = DataService.DataServiceObject

    Private Shared Function Template(ByVal name As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name)
    End Function

    <Fact>
    Public Sub ShippedTemplateGivesAContainerWithTheThreeTests()
        service.LoadXml(Template(PlugInConstants.ConfigFileName))
        Dim elements As New Collection(Of ITestElement)
        For index As Integer = 0 To service.GetTestCount - 1
            elements.Add(New CTestElement())
        Next
        Dim container As CTestContainer = service.ReadConfigFile(elements)
        For Each id As Integer In {1000, 2000, 3000}
            Assert.Equal(id, container.FindElement(id).TestID)
        Next
        Assert.Equal("Leak Test", elements(1).Info.Name)
    End Sub

    <Fact>
    Public Sub TemplateWithoutTemplateDataIsRefusedAndAnEmptyOneCancels()
        Assert.Throws(Of GasFlowAnalyzerException)(Sub() service.LoadXml(Template("NoTemplateData.mpc")))
        Assert.Throws(Of OperationCanceledException)(Sub() service.LoadXml(Template("EmptyTemplateData.mpc")))
    End Sub

End Class

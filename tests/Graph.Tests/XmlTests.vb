Imports Xunit

Public Class XmlTests

    ' A snapshot saved into the host's XML and loaded into a new waveform, as BESnapshotColl does.
    <Fact>
    Public Sub AWaveformSavedAndLoadedKeepsItsData()
        Dim parameters As BEParameterList = FullBreathParameters()
        Dim saved As New BEWaveformData
        saved.Initialize("S3", parameters)
        For t As Integer = 0 To 4
            saved.FlowTable.StoreResult(Packet(1.25 * t - 2), 60 + t * 0.02, 60 + t)
            saved.VolumeTable.StoreResult(Packet(100 + t), 60 + t * 0.02, 60 + t)
        Next
        saved.EndTime = 64
        saved.InitSnapshot(saved.EndTime, 60, False)
        saved.FlowTable.PrintOnReport = True

        Dim element As AnsurTypeLib.IXmlElement = saved.Save(New ansurCore.MetronXmlFile, "Snapshots")
        Dim loaded As New BEWaveformData
        loaded.Initialize(element.getAttribute("Key"), parameters)
        loaded.Load(element)

        Assert.Equal("S3", loaded.Key)
        Assert.Equal(saved.Title, loaded.Title)
        Assert.Equal(64L, loaded.EndTime)
        Assert.Equal(GraphType.SnapshotGraph, loaded.ParentType)
        Assert.Equal(saved.FlowTable.dataValues, loaded.FlowTable.dataValues)
        Assert.Equal(saved.FlowTable.dataTimeValues, loaded.FlowTable.dataTimeValues)
        Assert.Equal(saved.FlowTable.dataXValues, loaded.FlowTable.dataXValues)
        Assert.Equal(saved.VolumeTable.dataValues, loaded.VolumeTable.dataValues)
        Assert.Equal(60.0, loaded.FlowTable.SnapShotStartTime)
        Assert.True(loaded.FlowTable.PrintOnReport)
        Assert.False(loaded.VolumeTable.PrintOnReport)
    End Sub

    ' A breath result saved as a Measurement element and loaded into a new measurement.
    <Fact>
    Public Sub AMeasurementSavedAndLoadedKeepsItsValues()
        Dim pip As BEParameterDetails = FullBreathParameters()("PIP")
        Dim saved As New BEMeasurement
        saved.Initialize(pip)
        saved.StoreValue(New Double() {12.5, 20, 3.25, 11, 0, 30, 2}, 3.25, 20, 11)
        saved.SetStatus(AnsurTypeLib.EResultStatus.eRFailed)

        Dim loaded As New BEMeasurement
        loaded.Initialize(pip)
        loaded.Load(saved.Save(New ansurCore.MetronXmlFile), Nothing)

        Assert.Equal(saved.CurrentValue, loaded.CurrentValue)
        Assert.Equal(saved.MaxValue, loaded.MaxValue)
        Assert.Equal(saved.MinValue, loaded.MinValue)
        Assert.Equal(saved.AvgValue, loaded.AvgValue)
        Assert.Equal(saved.HighLimitValue, loaded.HighLimitValue)
        Assert.Equal(saved.LowLimitValue, loaded.LowLimitValue)
        Assert.Equal(saved.Status, loaded.Status)
    End Sub
End Class

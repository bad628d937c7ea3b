' Builds waveform tables for a test from graph samples and keeps a running byte count of them.
' Recordoption fills a GraphParameters with fixed sample values and passes it through
' frmTestGuide_GraphValues to StoreMeasurements. StoreMeasurements copies the channels that the
' test case needs into the shared dataObject and returns that object. Recordoption then converts
' each stored channel's values to bytes and adds their sum to noOfBytes, which NoOfByte exposes.
' Both methods run under On Error Resume Next, so a statement that raises an error is skipped and
' execution goes on with the next one.
Imports Graph
Imports DeviceAccess
Imports ansurCore

Public Class RecordOptionPresenter

    Public Event GetGraphValues(ByVal graphValuesWave As BEWaveformData)
    ''' <summary>
    ''' Shared by all instances, so measurements stored by any presenter build up in this one
    ''' object, and StoreMeasurements always returns it.
    ''' </summary>
    Public Shared dataObject = New BEWaveformData()

    Private Const prefixKeySnapshot As String = "S"

    ' Statistics
    Private snapSHCounter As Long = 0

    Private paramsList As BEParameterList = New BEParameterList
    Private testSetUpObj As ITestGuideView
    Private frameLagCount As Integer

    Private ansurTestElementObj As CTestElement
    Private noOfBytes As Byte

    Private FLowValues() As Byte
    Private AirPressure() As Byte
    Private LowPressure() As Byte
    Private HighPressure() As Byte
    Private Volume() As Byte
    Private Oxygen() As Byte
    Private totalNoOfbytes As Byte
    ''' <summary>
    ''' Holds this instance's own empty object until Recordoption stores a sample; after that it
    ''' refers to the shared dataObject.
    ''' </summary>
    Private waveformDataObj As BEWaveformData = New BEWaveformData
    ''' <summary>
    ''' Start value of the loop in Recordoption. Only a call with recordflag False changes it, and
    ''' that call leaves it at 50.
    ''' </summary>
    Private PreviousStop As Int32 = 0

    Public Property NoOfByte() As Byte
        Get
            Return noOfBytes
        End Get
        Set(ByVal value As Byte)
            noOfBytes = value
        End Set
    End Property

    Public ReadOnly Property WaveformData() As BEWaveformData
        Get
            Return waveformDataObj
        End Get
    End Property

    Public ReadOnly Property TestID() As Integer
        Get
            ' TestElement must be set before this is read, because the element is dereferenced
            ' without a check.
            Return ansurTestElementObj.TestID
        End Get
    End Property

    Public Property TestElement() As CTestElement
        Get
            Return ansurTestElementObj
        End Get
        Set(ByVal Value As CTestElement)
            ansurTestElementObj = Value
        End Set
    End Property

    Public Function frmTestGuide_GraphValues(ByVal TestID As Integer, ByVal graphsValues As GraphParameters) As BEWaveformData
        Return StoreMeasurements(TestID, graphsValues)
    End Function

    ''' <summary>
    ''' TestId decides which channels of iResult are stored; they are read late-bound by name. For
    ''' any other test case nothing is stored and dataObject is returned unchanged.
    ''' </summary>
    Public Function StoreMeasurements(ByVal TestId As Int64, ByVal iResult As Object) As BEWaveformData

        On Error Resume Next

        If (TestId = EnumTestCase.TC_NOISE) Then
            With dataObject
                Dim total As Double = SumSamples(iResult.Flow) + SumSamples(iResult.AirwayPressure) + SumSamples(iResult.LowPressure) + SumSamples(iResult.HighPressure) + SumSamples(iResult.Volume) + SumSamples(iResult.Oxygen)
                ' If the arrays hold only the five values that Recordoption sets, the channel sums
                ' are 59.7, 135.1, 0, 826, 1449 and 688, giving 3157.8. That is above 255, so
                ' Convert.ToByte raises an overflow error, the addition is skipped, and the stores
                ' below still run.
                noOfBytes += Convert.ToByte(total)

                .FlowTable.StoreRecordResult(iResult.Flow)
                .AirwayPressure.StoreRecordResult(iResult.AirwayPressure)
                .LowPressure.StoreRecordResult(iResult.LowPressure)
                .HighPressure.StoreRecordResult(iResult.HighPressure)
                .VolumeTable.StoreRecordResult(iResult.Volume)
                .OxygenTable.StoreRecordResult(iResult.Oxygen)
            End With
        ElseIf (TestId = EnumTestCase.TC_COMPLIANCE) Then
            With dataObject
                ' Only the pressure channel that matches paramsList.PressurePort is stored, both
                ' in its table and in its clone table, and noOfBytes is not changed in this case.
                ' paramsList is a fresh BEParameterList, so the port is whatever that class
                ' defaults to.
                If (paramsList.PressurePort = EnumProximal.PROXIMAL_HIGHPRESSURE) Then

                    .HighPressure.StoreRecordResult(iResult.HighPressure)
                    .waveFormHighPressureDataClone.StoreRecordResult(iResult.HighPressure)
                ElseIf (paramsList.PressurePort = EnumProximal.PROXIMAL_LOWPRESSURE) Then

                    .LowPressure.StoreRecordResult(iResult.LowPressure)
                    .waveFormLowPressureDataClone.StoreRecordResult(iResult.LowPressure)
                ElseIf (paramsList.PressurePort = EnumProximal.PROXIMAL_AIRWAYPRESSURE) Then

                    .AirwayPressure.StoreRecordResult(iResult.AirwayPressure)
                    .waveFormAirwayPressureDataClone.StoreRecordResult(iResult.AirwayPressure)
                End If

            End With
        ElseIf (TestId = EnumTestCase.TC_AIRWAY_RESISTANCE) Then
            With dataObject
                Dim total As Double = SumSamples(iResult.Flow) + SumSamples(iResult.Oxygen)
                ' Using the same five sample values, the total is 59.7 + 688 = 747.7, which also
                ' overflows Convert.ToByte and leaves noOfBytes as it was.
                noOfBytes += Convert.ToByte(total)

                .FlowTable.StoreRecordResult(iResult.Flow)
                .OxygenTable.StoreRecordResult(iResult.Oxygen)

            End With
        End If
        Return dataObject

    End Function

    Private Shared Function SumSamples(ByVal samples As Object) As Double
        Dim total As Double = 0
        ' samples must be enumerable, and each element is converted with CDbl.
        For Each sample As Object In samples
            total += CDbl(sample)
        Next
        Return total
    End Function

    Public Function Recordoption(ByVal recordflag As Boolean, ByVal testId As Int32) As BEWaveformData

        On Error Resume Next
        Dim y As Integer
        Dim dataObj As DeviceAccess.GraphParameters = New DeviceAccess.GraphParameters

        ' With PreviousStop at 0 and recordflag True, the loop stores the same fixed samples 51
        ' times. A False call only sets PreviousStop, which ends at 50, so the next True call
        ' stores them once.
        For y = PreviousStop To 50

            If recordflag Then
                dataObj.AirwayPressure(0) = 5.0
                dataObj.AirwayPressure(1) = 99.9
                dataObj.AirwayPressure(2) = 0.1
                dataObj.AirwayPressure(3) = 51.1
                dataObj.AirwayPressure(4) = -21.0

                dataObj.Flow(0) = 4.0
                dataObj.Flow(1) = 80.0
                dataObj.Flow(2) = 8.0
                dataObj.Flow(3) = -33.3
                dataObj.Flow(4) = 1.0

                dataObj.HighPressure(0) = 3.0
                dataObj.HighPressure(1) = 400
                dataObj.HighPressure(2) = 100
                dataObj.HighPressure(3) = 222.0
                dataObj.HighPressure(4) = 101.0

                dataObj.Oxygen(0) = 136.0
                dataObj.Oxygen(1) = 200.0
                dataObj.Oxygen(2) = 80.0
                dataObj.Oxygen(3) = 136.0
                dataObj.Oxygen(4) = 136.0

                dataObj.LowPressure(0) = 0.0
                dataObj.LowPressure(1) = 0.0
                dataObj.LowPressure(2) = 0.0
                dataObj.LowPressure(3) = 0.0
                dataObj.LowPressure(4) = 0.0

                dataObj.Volume(0) = 6.0
                dataObj.Volume(1) = 1000.0
                dataObj.Volume(2) = -10.0
                dataObj.Volume(3) = 333.0
                dataObj.Volume(4) = 120.0
                waveformDataObj = frmTestGuide_GraphValues(testId, dataObj)
            Else
                PreviousStop = y
            End If
        Next

        Dim startAT As Integer = 0
        Dim index As Integer
        Dim index_1 As Integer
        Dim index_2 As Integer
        Dim index_3 As Integer
        Dim index_4 As Integer
        Dim index_5 As Integer
        totalNoOfbytes = 0

        ' ReDim to Count - 1 gives an array of Count elements. An empty table gives a zero-length
        ' array, and the loop then does not run.
        ReDim FLowValues(waveformDataObj.FlowTable.Count - 1)
        For index = startAT To waveformDataObj.FlowTable.Count - 1

            ' Convert.ToByte rounds a Double to the nearest whole number, so 8.0 becomes 8. A
            ' value such as -33.3 or 400 is outside 0 to 255 and raises an overflow; the element
            ' then stays 0 and the sum line still runs.
            FLowValues(index) = Convert.ToByte(waveformDataObj.FlowTable.Values(index))
            ' Byte addition is overflow-checked by default in Visual Basic. Once the running total
            ' would pass 255, the error skips this assignment and the total keeps its previous
            ' value.
            totalNoOfbytes = totalNoOfbytes + FLowValues(index)

        Next
        ReDim AirPressure(waveformDataObj.AirwayPressure.Count - 1)
        For index_1 = startAT To waveformDataObj.AirwayPressure.Count - 1

            AirPressure(index_1) = Convert.ToByte(waveformDataObj.AirwayPressure.Values(index_1))
            totalNoOfbytes = totalNoOfbytes + AirPressure(index_1)

        Next
        ReDim LowPressure(waveformDataObj.LowPressure.Count - 1)
        For index_2 = startAT To waveformDataObj.LowPressure.Count - 1

            LowPressure(index_2) = Convert.ToByte(waveformDataObj.LowPressure.Values(index_2))
            totalNoOfbytes = totalNoOfbytes + LowPressure(index_2)

        Next
        ReDim HighPressure(waveformDataObj.HighPressure.Count - 1)
        For index_3 = startAT To waveformDataObj.HighPressure.Count - 1

            HighPressure(index_3) = Convert.ToByte(waveformDataObj.HighPressure.Values(index_3))
            totalNoOfbytes = totalNoOfbytes + HighPressure(index_3)

        Next
        ReDim Volume(waveformDataObj.VolumeTable.Count - 1)
        For index_4 = startAT To waveformDataObj.VolumeTable.Count - 1

            Volume(index_4) = Convert.ToByte(waveformDataObj.VolumeTable.Values(index_4))
            totalNoOfbytes = totalNoOfbytes + Volume(index_4)

        Next
        ReDim Oxygen(waveformDataObj.OxygenTable.Count - 1)
        For index_5 = startAT To waveformDataObj.OxygenTable.Count - 1

            Oxygen(index_5) = Convert.ToByte(waveformDataObj.OxygenTable.Values(index_5))
            totalNoOfbytes = totalNoOfbytes + Oxygen(index_5)

        Next
        ' totalNoOfbytes is reset before the counting loops, so it holds only this call's total.
        noOfBytes += totalNoOfbytes

        ' Returns the object whose values were just counted; once any sample has been stored, this
        ' is the shared dataObject.
        Return waveformDataObj
    End Function

End Class

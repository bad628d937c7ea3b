''' <summary>
''' Copies trend-graph options out of a test-specific settings object into one uniform set of
''' read-only values. InitializeTrendSettings must be called with a test id and the matching
''' settings object, and the id decides which of three settings types the object is cast to. The
''' leak and continuous-flow tests have no breath-count setting. For those two tests, sampling is
''' always marked checked, breath count is unchecked and the count is zero.
''' </summary>
Public Class BEPreDefinedTrendSettings
    ''' <summary>
    ''' Default sampling interval. It is kept when InitializeTrendSettings receives an id that
    ''' matches none of the three tests.
    ''' </summary>
    Private miInterval As Integer = 15
    Private mNoofBreadth As Integer
    Private mTrendPeriod As Integer
    Private mfActive As Boolean

    Private mTrendGraphEnabled As Boolean
    Private mTrendPeriodchecked As Boolean
    Private mSamplingPeriodChecked As Boolean
    Private mNoOfBreadthChecked As Boolean
    Private FullTrendObj As PlugInDTO.FullBreathTrendGraphSetting
    Private LeakTrendObj As PlugInDTO.LeakTestTrendGraphSetting
    Private ContinuousTrendObj As PlugInDTO.ContinuousFlowTestGraphSettingsTrendGraphSetting
    Public Sub InitializeTrendSettings(ByVal iTestId As Integer, ByVal iObj As Object)
        Try


            ' An unrecognised id leaves every field with its previous value.
            If iTestId = Common.PlugInConstants.FullBreadthParameterTestId Then
                ' If iObj is not the type expected for this id, CType throws and the exception is
                ' rethrown.
                FullTrendObj = CType(iObj, PlugInDTO.FullBreathTrendGraphSetting)
                mTrendGraphEnabled = FullTrendObj.TrendGraph.Enable
                mSamplingPeriodChecked = FullTrendObj.SamplingPeriod.Checked
                mTrendPeriodchecked = FullTrendObj.TrendPeriod.Checked
                mNoOfBreadthChecked = FullTrendObj.NoOfBreath.Checked

                miInterval = FullTrendObj.SamplingPeriod.SetValue
                mNoofBreadth = FullTrendObj.NoOfBreath.Value
                mTrendPeriod = FullTrendObj.TrendPeriod.SetValue
            ElseIf iTestId = Common.PlugInConstants.LeakTestId Then
                LeakTrendObj = CType(iObj, PlugInDTO.LeakTestTrendGraphSetting)
                mTrendGraphEnabled = LeakTrendObj.TrendGraph.Enable
                mSamplingPeriodChecked = True
                mTrendPeriodchecked = LeakTrendObj.TrendPeriod.Checked
                mNoOfBreadthChecked = False

                ' Only the SetValue parts of the sampling and trend periods are taken from the
                ' settings object.
                miInterval = LeakTrendObj.SamplingPeriod.SetValue
                mTrendPeriod = LeakTrendObj.TrendPeriod.SetValue
                mNoofBreadth = 0

            ElseIf iTestId = Common.PlugInConstants.ContinuosFlowTestId Then
                ContinuousTrendObj = CType(iObj, PlugInDTO.ContinuousFlowTestGraphSettingsTrendGraphSetting)
                mTrendGraphEnabled = ContinuousTrendObj.TrendGraph.Enable
                mSamplingPeriodChecked = True
                mTrendPeriodchecked = CBool(ContinuousTrendObj.TrendPeriod.Checked)
                mNoOfBreadthChecked = False
                miInterval = ContinuousTrendObj.SamplingPeriod.SetValue
                mTrendPeriod = ContinuousTrendObj.TrendPeriod.SetValue
                mNoofBreadth = 0
            End If


        Catch ex As Exception
            Throw

        End Try

    End Sub
    Public ReadOnly Property NoOfBreadth() As Integer
        Get
            Return mNoofBreadth
        End Get

    End Property

    Public ReadOnly Property TrendGraphEnabled() As Boolean
        Get
            Return mTrendGraphEnabled
        End Get

    End Property

    Public ReadOnly Property SamplingPeriodChecked() As Boolean
        Get
            Return mSamplingPeriodChecked
        End Get

    End Property


    Public ReadOnly Property TrendPeriodchecked() As Boolean
        Get
            Return mTrendPeriodchecked
        End Get

    End Property

    Public ReadOnly Property NoOfBreadthChecked() As Boolean
        Get
            Return mNoOfBreadthChecked
        End Get

    End Property

    Public ReadOnly Property Active() As Boolean
        Get
            Active = mfActive
        End Get
    End Property

    Public ReadOnly Property Interval() As Integer
        Get
            Interval = miInterval
        End Get
    End Property

    Public ReadOnly Property TrendPeriod() As Integer
        Get
            Return mTrendPeriod
        End Get
    End Property
End Class

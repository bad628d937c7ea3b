''' <summary>
''' Holds one test result entry entirely as strings: parameter name, setting, current value, key
''' name, minimum, average and maximum, high and low limits, unit and status. Several members
''' implement ITestGuideResults under different names, so code holding the interface uses
''' SettingsValue, CurrentValue, MinValue, AvgValue, MaxValue, HighLimit and LowLimit for the same
''' stored values.
''' </summary>
Public Class TestGuideResults
    Implements ITestGuideResults


    Public Property ParameterName() As String Implements ITestGuideResults.ParameterName
        Get
            Return ParameterNameField
        End Get
        Set(value As String)
            ParameterNameField = value
        End Set
    End Property
    Private ParameterNameField As String


    ''' <summary>
    ''' Setting is the interface's SettingsValue; both names read and write the same field.
    ''' </summary>
    Public Property Setting() As String Implements ITestGuideResults.SettingsValue
        Get
            Return SettingsValueField

        End Get
        Set(value As String)
            SettingsValueField = value
        End Set
    End Property
    Private SettingsValueField As String


    Public Property Current() As String Implements ITestGuideResults.CurrentValue
        Get
            Return CurrentValueField
        End Get
        Set(value As String)
            CurrentValueField = value
        End Set
    End Property
    Private CurrentValueField As String

    Public Property KeyName() As String Implements ITestGuideResults.KeyName
        Get
            Return KeyNameField
        End Get
        Set(value As String)
            KeyNameField = value
        End Set
    End Property
    Private KeyNameField As String



    ''' <summary>
    ''' All statistics are stored as text, so no rounding or range check happens here; callers parse
    ''' and format them.
    ''' </summary>
    Public Property Min() As String Implements ITestGuideResults.MinValue
        Get
            Return MinValueField
        End Get
        Set(value As String)
            MinValueField = value
        End Set
    End Property
    Private MinValueField As String

    Public Property Average() As String Implements ITestGuideResults.AvgValue
        Get
            Return AvgValueField
        End Get
        Set(value As String)
            AvgValueField = value
        End Set
    End Property
    Private AvgValueField As String

    Public Property Max() As String Implements ITestGuideResults.MaxValue
        Get
            Return MaxValueField
        End Get
        Set(value As String)
            MaxValueField = value
        End Set
    End Property
    Private MaxValueField As String

    Public Property High() As String Implements ITestGuideResults.HighLimit
        Get
            Return HighLimiField
        End Get
        Set(value As String)
            HighLimiField = value

        End Set
    End Property
    ''' <summary>
    ''' High and Low start as empty strings while the other string fields start as Nothing, so code
    ''' testing for a missing limit must treat "" as unset.
    ''' </summary>
    Private HighLimiField As String = ""

    Public Property Low() As String Implements ITestGuideResults.LowLimit
        Get
            Return LowLimitField
        End Get
        Set(value As String)
            LowLimitField = value
        End Set
    End Property
    Private LowLimitField As String = ""


    Public Property Unit As String Implements ITestGuideResults.Unit
        Get
            Return UnitField
        End Get
        Set(value As String)
            UnitField = value
        End Set
    End Property

    Private UnitField As String

    Public Property Status As String Implements ITestGuideResults.Status
        Get
            Return StatusField
        End Get
        Set(value As String)
            StatusField = value
        End Set
    End Property

    Private StatusField As String

    Dim CorrectionMode As Integer


End Class

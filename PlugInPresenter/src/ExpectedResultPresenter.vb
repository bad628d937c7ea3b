Imports PlugInDTO
Imports Common
Imports System.Runtime.InteropServices
''' <summary>
''' Presenter that turns the ticked parameters of one gas flow analyzer test into limit definitions
''' on the expected result view, then shows them.
''' </summary>
Public Class ExpectedResultPresenter

#Region "Members"
    'Member variable for storing the full breath object sent by the plug in.
    Private IFullBreathObject As IFullBreathParameterTest

    'Member variable for storing the leak test object sent by the plug in.
    Private ILeakTestObject As ILeakTest

    'Member variable for storing the continuous flow object sent by the plug in.
    Private IContinuousFlowTestObject As IContinuousFlowTest

    'Member variable for storing the expected result view sent by the plug in.
    Private IExpectedResultViewObject As IExpectedResultView

    'Member variable for creating a new instance of PlugInConstants.
    Private CommonObj As New PlugInConstants
#End Region

#Region "Properties"
    'Gets or sets full breath object
    Public Property FullBreathObject() As IFullBreathParameterTest
        Get
            Return IFullBreathObject
        End Get
        Set(ByVal value As IFullBreathParameterTest)
            IFullBreathObject = value
        End Set
    End Property

    'Gets or sets leak test object
    Public Property LeakTestObject As ILeakTest
        Get
            Return ILeakTestObject
        End Get
        Set(ByVal value As ILeakTest)
            ILeakTestObject = value
        End Set
    End Property

    'Gets or sets continuous flow test object
    Public Property ContinuousFlowTestObject As IContinuousFlowTest
        Get
            Return IContinuousFlowTestObject
        End Get
        Set(ByVal value As IContinuousFlowTest)
            IContinuousFlowTestObject = value
        End Set
    End Property

    'Gets or sets ExpectedResultView object
    Public Property ExpectedResultView() As IExpectedResultView
        Get
            Return IExpectedResultViewObject
        End Get
        Set(ByVal value As IExpectedResultView)
            ' The constructor rejects Nothing, but this setter does not. Setting Nothing here
            ' makes ParseLimitsToDialog fail at its first view call.
            IExpectedResultViewObject = value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' This method parses the limit values to the user control.
    ''' </summary>
    ''' <returns>Nothing</returns>
    Public Sub ParseLimitsToDialog(ByVal testId As Long)
        ' Declared as Object so the same loop code can read the different parameter list types
        ' through late binding.
        Dim Param As Object
        Dim Count As Integer
        Dim LeakCount As Integer
        Dim operation As String
        Dim ContinuousFlowCount As Integer

        Try
            ' A testId other than 1000, 2000 or 3000 defines no limits, but ShowLimits is still
            ' called.
            Select Case testId
                Case PlugInConstants.FullBreadthParameterTestId
                    ' Full breath and continuous flow pass this same operation string. It is
                    ' passed only for parameters whose limit setting is not None.
                    operation = "<op>Y;X+Y;X+(X*Y%)</op>"
                    'Set the param list to the param list in the plug in object.
                    If FullBreathObject IsNot Nothing Then
                        Param = FullBreathObject.ParameterSetting.ParameterList

                        ' An empty list defines nothing. A list of Nothing throws before any limit
                        ' is defined.
                        For Count = 0 To Param.Count - 1
                            If Param(Count).Checked = True Then
                                'If no limit setting is selected then define the limits without an operation.
                                If Param(Count).Settings = CommonObj.LanguageSet.Translate("VTPlus", "20211::None") Then
                                    ExpectedResultView.DefineLimits(Param(Count).KeyName, Param(Count).DisplayName, Param(Count).UnitSelected, Nothing)
                                Else
                                    ExpectedResultView.DefineLimits(Param(Count).KeyName, Param(Count).DisplayName, Param(Count).UnitSelected, operation)
                                End If
                            End If
                        Next
                    Else
                        'throw an exception
                        Throw New GasFlowAnalyzerException("Exception when object storing is nothing.")
                    End If

                Case PlugInConstants.LeakTestId
                    'Set the param list to the param list in the plug in object.
                    If LeakTestObject IsNot Nothing Then
                        ' The leak test list is read through ParameterDetails. Its limits never
                        ' get an operation.
                        Param = LeakTestObject.ParameterSetting.ParameterList.ParameterDetails
                        For LeakCount = 0 To Param.Count - 1
                            If Param(LeakCount).Checked = True Then
                                ExpectedResultView.DefineLimits(Param(LeakCount).KeyName, Param(LeakCount).DisplayName, Param(LeakCount).UnitSelected, Nothing)
                            End If
                        Next
                    Else
                        'throw an exception
                        Throw New GasFlowAnalyzerException("Exception when object storing is nothing.")
                    End If

                Case PlugInConstants.ContinuosFlowTestId
                    operation = "<op>Y;X+Y;X+(X*Y%)</op>"
                    'Set the param list to the param list in the plug in object.
                    If ContinuousFlowTestObject IsNot Nothing Then
                        Param = ContinuousFlowTestObject.ParameterSetting.ParameterList
                        For ContinuousFlowCount = 0 To Param.Count - 1
                            If Param(ContinuousFlowCount).Checked = True Then
                                If Param(ContinuousFlowCount).Settings = CommonObj.LanguageSet.Translate("VTPlus", "20211::None") Then
                                    ExpectedResultView.DefineLimits(Param(ContinuousFlowCount).KeyName, Param(ContinuousFlowCount).DisplayName, Param(ContinuousFlowCount).UnitSelected, Nothing)
                                Else
                                    ExpectedResultView.DefineLimits(Param(ContinuousFlowCount).KeyName, Param(ContinuousFlowCount).DisplayName, Param(ContinuousFlowCount).UnitSelected, operation)
                                End If
                            End If
                        Next
                    Else
                        'throw an exception
                        Throw New GasFlowAnalyzerException("Exception when object storing is nothing.")
                    End If
            End Select
            ' Runs only after every DefineLimits call has succeeded. Any exception above skips it.
            ExpectedResultView.ShowLimits()
        Catch gasExcep As GasFlowAnalyzerException
            LogError("Exception when parsing limits and displaying in the user control.", gasExcep.StackTrace)
            ' Throw without an argument keeps the original stack trace for the caller after
            ' logging.
            Throw
        Catch comEx As COMException
            LogError("Exception when parsing limits and displaying in the user control.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when parsing limits and displaying in the user control.", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' This method creates a new instance of the ExpectedResultPresenter object.
    ''' </summary>
    ''' <param name="expectedView">ExpectedResultView</param>
    ''' <returns>Nothing</returns>
    Public Sub New(ByVal expectedView As Object)
        Try
            If expectedView IsNot Nothing Then
                ' DirectCast throws InvalidCastException if the object does not implement
                ' IExpectedResultView. The general handler logs that exception and rethrows it.
                ExpectedResultView = DirectCast(expectedView, IExpectedResultView)
            Else
                'throw an exception
                Throw New GasFlowAnalyzerException("Exception when object storing is nothing.")
            End If
        Catch gasEx As GasFlowAnalyzerException
            LogError("Exception when creating new instance of the class.", gasEx.StackTrace)
            Throw
        Catch comEx As COMException
            LogError("Exception when creating new instance of the class.", comEx.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when creating new instance of the class.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This method logs the method call related information to the log file
    ''' </summary>
    ''' <param name="text">text for logging</param>
    ''' <param name="exception">exception for logging</param>
    ''' <param name="messageType">type of message</param>
    ''' <returns></returns>
    Private Sub LogError(ByVal text As String,
                         ByVal exception As String,
                         Optional ByVal messageType As EnumMessageType = EnumMessageType.Exception)
        Try
            Dim sb As New System.Text.StringBuilder
            sb.Append(text)
            ' The stack trace is appended straight after the text, with no separator.
            sb.Append(exception)

            'Write to the log file.
            LogClass.LogMessages(Me, sb.ToString, messageType)
        Catch ex As Exception
            'throw an exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

End Class

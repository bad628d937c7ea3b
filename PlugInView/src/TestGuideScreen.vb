' Defines the designer-side part of the TestGuideScreen form, which serves as an ITestGuideView.
' It holds the form's child controls, its state fields and the events that listeners can subscribe
' to. It also declares the user32 functions that work on the window's system menu and input.
' Shared fields keep one value across every instance of the form and are readable from other
' classes. Dispose releases the designer component container first and then hands off to the base
' Form.
Imports PlugInDTO
Imports PlugInPresenter
Imports VB = Microsoft.VisualBasic
Imports Common
Imports System.Threading
Imports System.ComponentModel

Imports System.Management
Imports AnsurTypeLib
Imports ansurView
Imports ansurCore
Imports Graph
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports TListProLibCtl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TestGuideScreen
    Inherits System.Windows.Forms.Form
    Implements ITestGuideView

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Form is disposed even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed objects must
            ' not be touched. When the designer added no components, the container stays Nothing
            ' and is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, Handles clauses can bind to them, and
    ''' assigning a new control to a field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tblFormContent As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents tbComment As System.Windows.Forms.TextBox
    Friend WithEvents UcHelpScreen1 As PlugInView.HelpView
    Friend WithEvents UcDeviceUnderTest1 As PlugInView.DeviceUnderTestView
    Friend WithEvents UcTestResult1 As PlugInView.TestResultView
    Friend WithEvents UcMinMAxAvg1 As PlugInView.MinMAxAvgView
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents AxXTgToolbar As PlugInView.ToolbarView
    Friend WithEvents btnTab1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnTab2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnTab3 As System.Windows.Forms.PictureBox
    Friend WithEvents TabWaveform1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabHelp As System.Windows.Forms.PictureBox
    Friend WithEvents CMUStripFullScreen As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' These System.Windows.Forms timers raise Tick on the UI thread, so their handlers can touch
    ''' controls directly without marshalling.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tmrGetDeviceData As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tmrVTMAutoReminder As System.Windows.Forms.Timer
    Friend WithEvents btnMTIData As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMTIData As System.Windows.Forms.Panel
    Friend WithEvents txtDeviceSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblDeviceSerialNumber As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents btnFullScreenView As System.Windows.Forms.Button
    Friend WithEvents lblTabDescription As System.Windows.Forms.Label

#Region "Events"


    Public Event UpdateElapsedTime As UpdateElapsedTimeEventHandler
    ''' <summary>
    ''' A class-level Dim is Private, and this array stays Nothing until it is given a size or
    ''' assigned.
    ''' </summary>
    Dim m_ControlPositions() As ControlStyles

    ''' <summary>
    ''' Although the names carry an i prefix, these fields are Single, and both start at 0.
    ''' </summary>
    Private iFormWid As Single
    Private iFormHgt As Single

    Private testGuidePresenterObject As TestGuidePresenter
    Private testPresenterObject As PlugInPresenter.TestGuidePresenter
    Private ISetUpObj As ISetup
    ''' <summary>
    ''' Because this field is Shared, setting it on one form instance changes it for every instance
    ''' and for any outside reader.
    ''' </summary>
    Public Shared isRunning As Boolean

    Private Shared iTestDuration As Integer
    Public Shared TotalparamCount As Long

    Dim iSecondsElapsed As Integer

    ''' <summary>
    ''' These are the Win32 MF_BYPOSITION and MF_REMOVE flag values for RemoveMenu's wFlags.
    ''' Together they give &amp;H1400, which means nPosition is a zero-based item index. Since
    ''' wFlags is Integer, the Long value has to be narrowed, and both values fit.
    ''' </summary>
    Private Const MFBYPOSITION As Long = &H400&
    Private Const MFREMOVE As Long = &H1000&

    Public Event UpdateComment As UpdateCommentEventHandler
    Public Event UpdateSerialNumber As UpdateSerialNumberEventHandler
    Private ITestElementobj As ITestElement
    Private ITestSetupObj As ITestSetup
    Private displayModeObj As FullScreenDisplayMode
    Private IstandardObj As IStandard
    Private IStandardCollObj As IStandardColl
    Private retryCount As Integer
    ''' <summary>
    ''' This shared list is Nothing until some code creates it, and any instance that replaces it
    ''' replaces it for all instances.
    ''' </summary>
    Public Shared defaultresultobj As List(Of PlugInDTO.TestGuideResults)
    Private wtScreen As WaitScreen
    Public Shared SelectedPortName As String
    Private commonClassObject As Common.PlugInConstants
    Private customValueObject As Object

    Private Shared commentDetails As String
    Private isAutomaticRemainder As Boolean
    Private remainderTimer As Integer
    Private remainderTime As Integer
    Private Shared testDescription As String
    Private windowData As ansurCore.CWindowData
    Dim MsgOk As System.Windows.Forms.DialogResult
    Public Shared commentText As String
    Private isAutomaticTrend As Boolean
    Private commentValue As String
    Private objResultData As IResultData
    Private commentButtonClicked As Boolean
    Public Shared isResultTrue As Boolean

    Private timerStatus As Boolean

    Private prevNbytes As Integer

    Public isZeroing As Boolean

    ''' <summary>
    ''' These shared flags carry status between instances and other classes, and they keep their
    ''' values for as long as the process runs.
    ''' </summary>
    Public Shared isReset As Boolean
    Public Shared actionStatus As String

    Public SelectedPressurePort As Integer
    Private zeroMode As String
    Private manualZero As String

    Dim isVTMobile As Boolean
    Public Shared autoDisposed As Boolean
    Public Shared TestID As Integer
    Dim isVT305 As Boolean

#End Region
#Region "Testguide Function  Events "
    ''' <summary>
    ''' This event is raised if user  select/Update the result after connect the Device
    ''' </summary>
    ''' <remarks></remarks>
    Public Event UpdateParameterResult As UpdateParameterResultEventHandler
    ''' <summary>
    ''' This event is raised to enable the combox-Visible when  user resume the test after the completion of calibration
    ''' Here to update the actual pressure point readings as they previously recognized .
    ''' </summary>
    ''' <remarks></remarks>
    Public Event ResumeWaveFormGraphs As ResumeWaveFormGraphsEventHandler

    ''' <summary>
    ''' This event decide the flow of the Testguide
    ''' Enable this event .If Inserting data into Db is done .retrieve next parameter and start the test
    ''' </summary>
    ''' <remarks></remarks>
    Public Event AutoAdvance As AutoAdvanceEventHandler
    ''' <summary>
    ''' This event for display comment pop up window 
    ''' </summary>
    ''' <remarks></remarks>
    Public Event GetComment As GetCommentEventHandler

    ''' <summary>
    ''' A public field can be set by any holder of the form, with no notification.
    ''' </summary>
    Public IsActiveRecord As Boolean
    ''' <summary>
    ''' This event is used to check the Device is connected after the completion of the test
    ''' </summary>
    ''' <remarks></remarks>
    Public Event StopTest As StopTestEventHandler

    ''' <summary>
    ''' This event uses the same delegate type as StopTest, so a single handler method can subscribe
    ''' to both.
    ''' </summary>
    Public Event StopTest_Auto As StopTestEventHandler

    Public Shared IsReminderVisible As Boolean


    Public isSuccessiveAutoAdvanceTestStarted As Boolean

#End Region

#Region "Testguide Presenter Events"


    Public Event TestGuide_PreviousButton As TestGuide_PreviousButtonEventHandler
    Public Event TestGuide_AbortTest As TestGuide_AbortTestEventHandler
    Public Event TestGuide_NATest As TestGuide_NATestEventHandler
    Public Event TestGuide_Skip As TestGuide_SkipEventHandler

    Public Event TestGuide_NextTest As TestGuide_NextTestEventHandler
    Public Event TestGuide_GetButtonStatus As TestGuide_GetButtonStatusEventHandler
    Public Event TestGuide_StartingTest As TestGuide_StartingTestEventHandler
    Public Event TestGuide_TimerTick As TestGuide_TimerTickEventHandler
    Public Event TestGuide_StopTest As TestGuide_StopTestEventHandler
    Public Event UpdateTimerData As UpdateTimerDataEventHandler
    Public Event UpdateGasSettings As UpdateGasSettingsEventHandler
    Public Event TestGuide_LoadDefaultConfigData As TestGuide_LoadDefaultConfigDataEventHandler
    Public Event TestGuide_ClearGraph As TestGuide_ClearGraphEventHandler
    Public Event TestGuide_ResetGraph As TestGuide_ResetGraphEventHandler

    Public Event TestGuide_ResetGraph1 As TestGuide_ResetGraph1EventHandler

    Public Event tmrGetDeviceDataTick As tmrGetDeviceDataTickEventHandler
    Public Event TestGuide_GraphValues As TestGuide_GraphValuesEventHandler

    Public Event TestGuide_TrendValues As TestGuide_TrendValuesEventHandler
#End Region
#Region "Variables  Declared  "

#Region "Results"
    ''' <summary>
    ''' These Date fields hold Date.MinValue until they are assigned, so a check on that value can
    ''' tell whether a time was recorded.
    ''' </summary>
    Private StartTimeField As Date
    Private EndTimeField As Date
    Private TestprocedureStartTimeField As Date
#End Region
    Public customValuesViewObj As Object

    Public bNAButtonStatus As Boolean
    Public bSkipButtonStatus As Boolean

    Public BtnVTMZeroModeIndex As Integer
    Public Shared totalCount As Integer


    Public FirmwareVersionNo As String
    Public DeviceConnectedName As String
    Public IsReminder As Boolean


    Public Result As Object


    ''' <summary>
    ''' These constants hold the angle-bracket delimiters of HTML tags.
    ''' </summary>
    Private Const HTML_START As String = "<"
    Private Const HTML_END As String = ">"

    ' Whether the waveform shows the previous test's data too (SyncWaveForm's previousData); a flag, not text.
    Public ShowPreviousData As Boolean

    Private vtmAutoReminderStarTime As System.TimeSpan

    Private mrctWndPos As AnsurTypeLib.__MIDL___MIDL_itf_Ansur_TypeLib_0161_0001

    Public isStartTest As Boolean
#End Region

#Region "Display Form"


    ''' <summary>
    ''' With bRevert False, GetSystemMenu returns a handle to the window's menu copy that can be
    ''' changed. With True, it resets the menu to the default. Boolean is passed as a four-byte
    ''' Win32 BOOL.
    ''' </summary>
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    ''' <summary>
    ''' Returns the number of items, or -1 when the handle is not valid. Menu positions run from 0
    ''' to count minus 1, so the last item sits at count - 1.
    ''' </summary>
    Private Declare Function GetMenuItemCount Lib "user32" (ByVal hMenu As IntPtr) As Integer
    ''' <summary>
    ''' Removes an item without destroying any submenu it has. With MFBYPOSITION set, nPosition is
    ''' an index, and a return of 0 means failure.
    ''' </summary>
    Private Declare Function RemoveMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As Integer
    ''' <summary>
    ''' A change made through RemoveMenu does not show until the menu bar is redrawn with this call.
    ''' </summary>
    Private Declare Function DrawMenuBar Lib "user32" (ByVal hwnd As IntPtr) As Integer
    ''' <summary>
    ''' A nonzero fBlock stops keyboard and mouse input from reaching applications, and 0 lets it
    ''' through again. A call that blocks input has to be matched by one that unblocks it, or input
    ''' stays blocked.
    ''' </summary>
    Private Declare Function BlockInput Lib "user32" (ByVal fBlock As Integer) As Integer

#End Region

End Class

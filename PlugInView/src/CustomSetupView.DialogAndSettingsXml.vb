' Connects the custom setup user control to its host application. It implements the dialog
' contract by docking, moving, showing, hiding and unloading the control through window handles,
' and it passes template save and load to the presenter as XML elements. Event handlers for the
' setup list, the execution slider and the duration text boxes push values into the presenter,
' then call SendChangeEvent, which notifies the host callback and copies the presenter's active
' test interface into the configuration object. Docking state is held in controlDocked: Dock and
' Undock set it, and Hide, Move, Show and Unload read it. Most methods log the exception with its
' stack trace and rethrow it.
Option Strict Off
Option Explicit On

Imports AnsurTypeLib
Imports PlugInDTO
Imports PlugInPresenter
Imports Common
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
    Implements ICustomControl
    Implements IDialog
    Implements ICustomSetupView

    ''' <summary>
    ''' Two-slot buffer filled by AssignSetValue: slot 0 holds the grid row index as text and slot 1
    ''' holds the value string.
    ''' </summary>
    Dim setValueChange(1) As String
    ''' <summary>
    ''' Host callback used by SendChangeEvent; while it is Nothing, no change event is sent.
    ''' </summary>
    Private callbackObject As AnsurTypeLib.ICallBack
    Private configDataObject As AnsurTypeLib.IConfigData
    ''' <summary>
    ''' Read by LoadCFControl as the Enabled state for the continuous flow breath detection
    ''' controls.
    ''' </summary>
    Private controlLocked As Boolean
    ''' <summary>
    ''' Hosted custom control; the IDialog methods pass their Refresh, SetFocus, Visible and hWnd
    ''' calls on to it.
    ''' </summary>
    Private customControlInterface As AnsurTypeLib.ICustomControl
    ''' <summary>
    ''' True from a Dock call with a nonzero handle until the next Undock; Hide, Move, Show and
    ''' Unload branch on it.
    ''' </summary>
    Private controlDocked As Boolean

    ''' <summary>
    ''' For the continuous flow test, it takes the Enabled state of the breath detection, pressure
    ''' port and tidal volume controls from controlLocked and unchecks one pressure port item. It
    ''' also disables the stacked volume group and hides the breath count and compliance controls.
    ''' The full breath test id matches a case but changes nothing, and any other id is ignored.
    ''' </summary>
    Public Sub LoadCFControl()
        Try
            Select Case TestId
                Case Common.PlugInConstants.ContinuosFlowTestId
                    chkFBListBoxPressurePort.Enabled = controlLocked
                    nudFBBreathDetectThreshold.Enabled = controlLocked
                    chkFBVTMTidalVolume.Enabled = controlLocked
                    chkFBListBoxBreathDetectionMode.Enabled = controlLocked
                    lblFBBreathDetectionMode.Enabled = controlLocked
                    lblFBPressurePort.Enabled = controlLocked
                    chkFBListBoxPressurePort.Enabled = controlLocked
                    ' The item unchecked is the one whose index is the Key of the first checked
                    ' item. At least one item must be checked, because CheckedItems.Item(0) on an
                    ' empty collection throws; that exception is then logged and rethrown.
                    chkFBListBoxPressurePort.SetItemChecked(Convert.ToInt32(chkFBListBoxPressurePort.CheckedItems.Item(0).Key), False)
                    lblVT305TidalVolumeLabel.Enabled = controlLocked
                    lblVT305TidalVolume.Enabled = controlLocked
                    lblVT305PressurePort.Enabled = controlLocked
                    chkFBVT305PressurePort.Enabled = controlLocked
                    lblFBBreathDetectThreshold.Enabled = controlLocked
                    lblFBBreathDetectThresholdUnit.Enabled = controlLocked
                    lblFBVTMTidalVolume.Enabled = controlLocked
                    ' These settings do not depend on controlLocked: for this test the group is
                    ' always disabled and the breath count and compliance controls are always
                    ' hidden.
                    gbFBStackedVolumeSetting.Enabled = False
                    rdbFBNumberOfbreath.Visible = False
                    nudFBNoOfBreath.Visible = False
                    lblLTComplianceText.Visible = False
                    nudLTComplianceValue.Visible = False
                    lblLTComplianceUnit.Visible = False

                Case Common.PlugInConstants.FullBreadthParameterTestId

            End Select
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            ' Throw without an operand rethrows the same exception object and keeps its original
            ' stack trace, so callers see where the failure really happened.
            Throw
        Catch Common As COMException
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#Region "Multi Instance Support Funcitons"
    ''' <summary>
    ''' Records which grid row a value belongs to; the row index is stored as text because the
    ''' buffer is a String array. With no current cell the row lookup throws, and the exception is
    ''' logged and rethrown.
    ''' </summary>
    Public Sub AssignSetValue(ByVal value As String)
        Try
            setValueChange(0) = dgvFBParameterView.CurrentCell.RowIndex
            setValueChange(1) = value
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Passes the call to the base control's repaint; the wrapper only adds logging before
    ''' rethrowing.
    ''' </summary>
    Public Overloads Sub Refresh() Implements ICustomControl.Refresh
        Try
            MyBase.Refresh()
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when refreshing the class.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when refreshing the class.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when refreshing the class.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Making the custom screen panel visible is all this method does to give the control focus.
    ''' </summary>
    Public Sub SetFocus() Implements ICustomControl.SetFocus
        Try
            pnlCustomSecreen.Visible = True
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when Setting the focus to the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when Setting the focus to the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when Setting the focus to the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

#End Region
#Region "IDialog Implementation"
    ''' <summary>
    ''' Reads and writes the callback on CustomControl rather than keeping it in callbackObject.
    ''' </summary>
    Private Property DialogCallBack() As ICallBack Implements IDialog.CallBack
        Set(ByVal Value As ICallBack)
            CustomControl.CallBack = Value
        End Set
        Get
            Return CustomControl.CallBack
        End Get
    End Property

    ReadOnly Property IsDocked() As Boolean Implements IDialog.IsDocked
        Get
            Return controlDocked
        End Get
    End Property


    ''' <summary>
    ''' With Option Strict Off, the Integer handle converts to Boolean. A zero handle leaves the
    ''' control where it is and controlDocked unchanged, while any nonzero handle reparents this
    ''' control's window under it and marks it docked.
    ''' </summary>
    Sub Dock(ByVal parentHandle As Integer) Implements IDialog.Dock
        Try

            If parentHandle Then
                NativeMethods.SetParent(Me.Handle, parentHandle)
                controlDocked = True
            End If
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when docking the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when docking the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when docking the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' A docked control is only made invisible inside its parent; an undocked one goes through the
    ''' base Hide.
    ''' </summary>
    Sub Hide() Implements IDialog.Hide
        Try
            If controlDocked Then
                Me.Visible = False
            Else
                MyBase.Hide()
            End If
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when hiding the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when hiding the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when hiding the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' When CustomControl is Nothing, the configuration data is ignored without raising an error.
    ''' </summary>
    Public Sub InitializeDialog(ByVal configData As Object) Implements IDialog.Initialize
        Try
            If Not CustomControl Is Nothing Then
                CustomControl.Initialize(configData)
            End If
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when initializing the class.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when initializing the class.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when initializing the class.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' The host passes coordinates in twips, which are converted to pixels per axis before
    ''' SetBounds. At 96 DPI there are 15 twips per pixel, so Left = 1440 twips becomes 96 pixels.
    ''' The same bounds are applied whether docked or not.
    ''' </summary>
    Sub Move(ByVal Left As Single, ByVal Top As Single, ByVal Width As Single, ByVal Height As Single) Implements IDialog.Move
        Try
            If controlDocked Then
                Me.SetBounds(CInt(VB6.TwipsToPixelsX(Left)), CInt(VB6.TwipsToPixelsY(Top)), CInt(VB6.TwipsToPixelsX(Width)), CInt(VB6.TwipsToPixelsY(Height)))
            Else
                Me.SetBounds(CInt(VB6.TwipsToPixelsX(Left)), CInt(VB6.TwipsToPixelsY(Top)), CInt(VB6.TwipsToPixelsX(Width)), CInt(VB6.TwipsToPixelsY(Height)))
            End If
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when calling move function in the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when calling move function in the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when calling move function in the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Unlike Refresh, this goes to the hosted customControlInterface rather than to the base
    ''' control.
    ''' </summary>
    Sub RefreshDialog() Implements IDialog.Refresh
        Try
            customControlInterface.Refresh()
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when refreshing the class.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when refreshing the class.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when refreshing the class.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Sub SetFocusDialog() Implements IDialog.SetFocus
        Try
            customControlInterface.SetFocus()
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when Setting the focus to the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when Setting the focus to the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when Setting the focus to the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Nothing happens unless the control is docked. If it is, the hosted control is made visible
    ''' and then given focus through SetFocusDialog, which logs and rethrows its own failures before
    ''' this method logs them again.
    ''' </summary>
    Sub Show(Optional ByVal lMode As Integer = 0) Implements IDialog.Show
        Try
            If controlDocked Then
                customControlInterface.Visible = True
                SetFocusDialog()
            End If
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when calling Show function in the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when calling Show function in the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when calling Show function in the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Makes this control's window the parent of the hosted control's window, then clears
    ''' controlDocked so that later Hide and Move calls take the undocked path.
    ''' </summary>
    Sub Undock() Implements IDialog.Undock
        Try
            NativeMethods.SetParent(customControlInterface.hWnd, Me.Handle.ToInt32)
            controlDocked = False
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when undocking the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when undocking the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when undocking the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' An undocked control needs nothing here. A docked one has its hosted window reparented to
    ''' this control, and controlDocked is left as it is.
    ''' </summary>
    Sub Unload() Implements IDialog.Unload
        Try
            If controlDocked Then
                NativeMethods.SetParent(customControlInterface.hWnd, Me.Handle.ToInt32)
            End If
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when unloading the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when unloading the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when unloading the user control.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' The LinkDemand requires the immediate caller to hold serialization formatter permission when
    ''' the constructor is linked.
    ''' </summary>
    <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.SerializationFormatter)>
    Public Sub New(ByVal testId As Long)
        MyBase.New()
        Try
            InitializeComponent()
            helpPanel.BringToFront()
            ' TestId is assigned only after the controls are built; LoadCFControl later branches
            ' on it.
            Me.TestId = testId
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when creating new instance of the class.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when creating new instance of the class.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when creating new instance of the class.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Returns the element the presenter builds in the given document, or Nothing when no presenter
    ''' is attached.
    ''' </summary>
    Function SaveSetting(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement
        Try
            If Not PresenterObject Is Nothing Then
                Return PresenterObject.SaveSetting(xmlDocument)
            End If
            Return Nothing
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when saving the template.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when saving the template.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' loadingFromFile is raised before the presenter applies the element, so code triggered during
    ''' the load can tell it apart from user edits. This method never resets the flag, and without a
    ''' presenter nothing changes, not even the flag.
    ''' </summary>
    Sub LoadSetting(ByVal xmlElement As AnsurTypeLib.IXmlElement)
        Try
            If Not PresenterObject Is Nothing Then
                loadingFromFile = True
                PresenterObject.LoadSetting(xmlElement)
            End If
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when loading XML file.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As System.Runtime.InteropServices.COMException
            LogError("Exception when loading XML file.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when loading XML file.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Runs only when initialized is False and a callback exists. The event goes out first, and
    ''' only then is the presenter's active test interface copied to configObject.
    ''' </summary>
    Private Sub SendChangeEvent()
        Try
            ' Or evaluates both operands, but both are plain checks, so the test means "not
            ' initialized and callback present". For example, initialized False with a callback
            ' set gives Not (False Or False) = True.
            If Not (initialized Or callbackObject Is Nothing) Then
                callbackObject.SendEvent("Change")
                ' When PresenterObject is set, at most one interface is copied,
                ' tried in this order: full breath, then leak test, then continuous flow.
                If PresenterObject Is Nothing Then
                ElseIf Not PresenterObject.FullBreathInterface Is Nothing Then
                    configObject.FullBreathObject = PresenterObject.FullBreathInterface
                ElseIf Not PresenterObject.LeakTestInterface Is Nothing Then
                    configObject.LeakTestObject = PresenterObject.LeakTestInterface
                ElseIf Not PresenterObject.ContinuousFlowTestInterface Is Nothing Then
                    configObject.ContinuousFlowTestObject = PresenterObject.ContinuousFlowTestInterface
                End If
            End If
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when Sending the change event to Ansur.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when Sending the change event to Ansur.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when Sending the change event to Ansur.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' The presenter updates its state for the current TestId before SendChangeEvent runs, so the
    ''' interface copied into configObject already reflects the new selection.
    ''' </summary>
    Private Sub lstLTCustomSetupList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCustomSetupList.SelectedIndexChanged
        Try
            If Not PresenterObject Is Nothing Then
                PresenterObject.ListSelectedIndexChange(TestId)
            End If
            SendChangeEvent()
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Copies the slider position into TestDuration. If a checked sampling or trend period is
    ''' longer than that duration and indefinite mode is off, it pushes the slider back up. For
    ''' example, in the full breath test with both periods checked, duration 20, sampling 30 and
    ''' trend 60 set the slider to 60; with only sampling checked, the slider goes to 30. This
    ''' handler has no logging wrapper, so its exceptions propagate directly.
    ''' </summary>
    Private Sub tblFBExecitionSlider_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tblFBExecitionSlider.Scroll
        If Not PresenterObject Is Nothing Then
            PresenterObject.TestDuration = tblFBExecitionSlider.Value * 1
            If m_testId = Common.PlugInConstants.FullBreadthParameterTestId Then
                ' And evaluates every operand, so all flags and times are read on each scroll, and
                ' the first matching branch wins.
                If PresenterObject.TestDuration < PresenterObject.SamplingTime And PresenterObject.TestDuration < PresenterObject.TrendTime And FBSamplingPeriodChecked = True And FBTrendPeriodChecked = True And FBIndefiniteChecked = False Then
                    tblFBExecitionSlider.Value = PresenterObject.TrendTime
                ElseIf PresenterObject.TestDuration < PresenterObject.SamplingTime And FBSamplingPeriodChecked = True And FBIndefiniteChecked = False Then
                    tblFBExecitionSlider.Value = PresenterObject.SamplingTime
                ElseIf PresenterObject.TestDuration < PresenterObject.TrendTime And FBTrendPeriodChecked = True And FBIndefiniteChecked = False Then
                    tblFBExecitionSlider.Value = PresenterObject.TrendTime
                End If
            ElseIf m_testId = Common.PlugInConstants.ContinuosFlowTestId Then
                If PresenterObject.TestDuration < PresenterObject.SamplingTime And PresenterObject.TestDuration < PresenterObject.TrendTime And LTSamplingPeriodChecked = True And LTTrendPeriodChecked = True And FBIndefiniteChecked = False Then
                    tblFBExecitionSlider.Value = PresenterObject.TrendTime
                ElseIf PresenterObject.TestDuration < PresenterObject.SamplingTime And LTSamplingPeriodChecked = True And FBIndefiniteChecked = False Then
                    tblFBExecitionSlider.Value = PresenterObject.SamplingTime
                ElseIf PresenterObject.TestDuration < PresenterObject.TrendTime And LTTrendPeriodChecked = True And FBIndefiniteChecked = False Then
                    tblFBExecitionSlider.Value = PresenterObject.TrendTime
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Does nothing while initialized is True. A zero slider position is replaced with the
    ''' presenter's current TestDuration. Setting Value to a different number raises ValueChanged
    ''' again, so the handler re-enters with the new value before this call continues.
    ''' </summary>
    Private Sub tblFBExecitionSlider_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblFBExecitionSlider.ValueChanged
        Try
            If Not initialized = True Then
                If Not PresenterObject Is Nothing Then
                    If tblFBExecitionSlider.Value = 0 Then
                        tblFBExecitionSlider.Value = PresenterObject.TestDuration / 1
                    End If

                    ' SliderChanged is True only around UpdateDuration, so the presenter sees that
                    ' update as coming from the slider; ValidateDurationTimer then works on the
                    ' updated duration.
                    PresenterObject.TestDuration = tblFBExecitionSlider.Value * 1
                    PresenterObject.SliderChanged = True
                    PresenterObject.UpdateDuration()
                    PresenterObject.SliderChanged = False

                    If PresenterObject.DurationUpdating = True Then
                        PresenterObject.DurationMessage = True
                    Else
                        PresenterObject.DurationMessage = True
                    End If
                    PresenterObject.ValidateDurationTimer()
                End If
                ' Sent even when no presenter is attached, as long as initialized is False.
                SendChangeEvent()
            End If
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Shared by the minutes and seconds boxes. Digits pass (Char.IsNumber, which also accepts
    ''' other Unicode numeric characters), and so does Backspace; any other key is marked handled so
    ''' it never reaches the text. DurationMessage is cleared on every key press, including rejected
    ''' ones.
    ''' </summary>
    Private Sub txtFBTestExecutionMinutes_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFBTestExecutionMinutes.KeyPress, txtFBTestExecutionSeconds.KeyPress
        Try
            If Char.IsNumber(e.KeyChar) OrElse e.KeyChar = ChrW(Keys.Back) Then
            Else
                e.Handled = True
            End If
            If Not PresenterObject Is Nothing Then
                PresenterObject.DurationMessage = False
            End If
        Catch Common As GasFlowAnalyzerException
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As COMException
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        Catch Common As Exception
            LogError("Exception when executing event.", Common.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
End Class

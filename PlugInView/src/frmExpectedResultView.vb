' Hosts a limit-view control inside a form and exposes it through two interfaces: IDialog for the
' host GUI and IExpectedResultView for an ExpectedResultPresenter. CreateDialog must run first,
' because it stores the test id and caches the control and its ICustomControl, which almost every
' later member forwards to. Initialize or InitializeDialog then stores the limit data, creates the
' presenter once, hands it the test object that matches the test id, and asks it to parse limits
' for that id. Docking state set by Dock and Undock decides whether Hide, Move and Show act on the
' embedded control or on the form itself.
Imports System.Text
Imports AnsurTypeLib
Imports Common
Imports PlugInPresenter
Imports PlugInDTO

Public Class frmExpectedResultView
    Implements AnsurTypeLib.IDialog, IExpectedResultView

#Region " Variables "

    Private controlLocked As Boolean
    Private expectedResultPresenterObject As ExpectedResultPresenter
    Private testId As Long
    Private customControlObject As ICustomControl
    Private controlDocked As Boolean

    ''' <summary>
    ''' Test-specific objects exposed through the public properties below; Initialize hands its test
    ''' data straight to the presenter rather than storing it here.
    ''' </summary>
    Private fullBreathDTOObject As IFullBreathParameterTest
    Private leakTestDTOObject As ILeakTest
    Private continuousFlowDTOObject As IContinuousFlowTest
    ''' <summary>
    ''' Limit data kept by Initialize or InitializeDialog and later passed to the limit view by
    ''' ShowLimits; it stays Nothing until one of them succeeds.
    ''' </summary>
    Private limitDataObject As ILimitData
    Private preferenceDTOObject As IPreference
    ''' <summary>
    ''' Same control instance as axlvLimit, kept as a plain Control so Move and Show can set its
    ''' bounds and visibility while docked.
    ''' </summary>
    Private mctlObject As Control
    ''' <summary>
    ''' Typed reference to the same control, used by DefineLimits and ShowLimits; both do nothing
    ''' while it is Nothing, that is, before CreateDialog.
    ''' </summary>
    Private maxLimitView As AxansurView.AxXLimitView

#End Region

#Region " Methods "

    ''' <summary>
    ''' Raised by SetFocus just before focus moves; handlers run synchronously, so they finish
    ''' before the control gets focus.
    ''' </summary>
    Public Event RefreshScreen()

    WithEvents m_axCtrl As AxControl
    Private strProgId As String
    Private m_type As Type
    Private args() As Object

#Region " IExpectedResultView Implementation "

#Region " Properties "

    Public Property FullBreathObject() As IFullBreathParameterTest
        Get
            Return fullBreathDTOObject
        End Get
        Set(ByVal value As IFullBreathParameterTest)
            fullBreathDTOObject = value
        End Set
    End Property

    Public Property PreferenceObject() As IPreference
        Get
            Return preferenceDTOObject
        End Get
        Set(ByVal value As IPreference)
            preferenceDTOObject = value
        End Set
    End Property

    Public Property ContinuousFlowObject() As IContinuousFlowTest
        Get
            Return continuousFlowDTOObject
        End Get
        Set(ByVal value As IContinuousFlowTest)
            continuousFlowDTOObject = value
        End Set
    End Property

    Public Property LeakTestObject() As ILeakTest
        Get
            Return leakTestDTOObject
        End Get
        Set(ByVal value As ILeakTest)
            leakTestDTOObject = value
        End Set
    End Property

    Public Property CustomControl() As ICustomControl
        Get
            Return customControlObject
        End Get
        Set(ByVal value As ICustomControl)
            customControlObject = value
        End Set
    End Property

    Public Property PlugInTestId() As Long
        Get
            Return testId
        End Get
        Set(ByVal value As Long)
            testId = value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Caches the axlvLimit control both as a Control and through its ICustomControl interface;
    ''' every member that uses customControlObject depends on this having run, or on the
    ''' CustomControl setter.
    ''' </summary>
    Public Function CreateCtrl() As Control
        mctlObject = axlvLimit
        customControlObject = axlvLimit.GetICustom
        Return mctlObject
    End Function

    ''' <summary>
    ''' Entry point the host calls before anything else; the test id stored here later selects which
    ''' test object Initialize passes to the presenter.
    ''' </summary>
    Public Sub CreateDialog(ByVal mlTestID As Long)

        ' Creates the basic control
        testId = mlTestID
        ' The cast succeeds because CreateCtrl returns axlvLimit itself, so maxLimitView,
        ' mctlObject and the custom control all refer to one control.
        maxLimitView = CType(CreateCtrl(), AxansurView.AxXLimitView)

    End Sub

    ''' <summary>
    ''' Joins the message and the stack trace with no separator, so "Exception when docking the user
    ''' control." is followed directly by the trace text. Every caller here omits messageType, so
    ''' these errors are logged at Info level.
    ''' </summary>
    Private Sub LogError(ByVal text As String, ByVal exception As String, _
                         Optional ByVal messageType As EnumMessageType = EnumMessageType.Info)

        Try
            Dim errorMessage As New StringBuilder
            errorMessage.Append(text)
            errorMessage.Append(exception)

            LogClass.LogMessages(Me, errorMessage.ToString, messageType)

        Catch generalException As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & generalException.StackTrace)
            Throw
        End Try

    End Sub

    Private Sub UCExpectedResult_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Select before Refresh, so the control has focus when it first paints.
        Try
            ' This is a workaround to assure the control is selected when screen is loaded
            ' Actually this will obfuscate a possible bug in generated clas when showing the control
            m_axCtrl.Select()
            m_axCtrl.Refresh()
        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when loading the user control.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when loading the user control.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Requires PlugInTestId to be set first; at its default of 0, no branch below matches and the
    ''' presenter parses limits without a test object. Unlike InitializeDialog, it ends by
    ''' refreshing the control instead of passing the data to it.
    ''' </summary>
    Public Sub Initialize(ByVal vInData As Object)

        Try

            If Not vInData Is Nothing Then
                ' A Nothing argument throws here and is caught by the GasFlowAnalyzerException
                ' handler below, so it is logged before reaching the caller.
                limitDataObject = CType(vInData, ILimitData)
            Else
                Throw New GasFlowAnalyzerException("Exception when object storing is nothing.")
            End If

            ' Setting the values to the screen.
            If expectedResultPresenterObject Is Nothing Then
                ' Created only once and reused on later calls; the presenter gets this view, so it
                ' can call back into DefineLimits and ShowLimits.
                expectedResultPresenterObject = New ExpectedResultPresenter(Me)
            End If

            ' Always true once the line above has run, so the test dispatch below runs on every
            ' call.
            If Not expectedResultPresenterObject Is Nothing Then
                If PlugInTestId = Common.PlugInConstants.FullBreadthParameterTestId Then
                    ' vInData is typed Object, so FullBreathObject, LeakTestObject and
                    ' ContinuousFlowTestObject are resolved at run time by late binding. A missing
                    ' member throws and is handled by the general Catch.
                    If Not vInData.FullBreathObject Is Nothing Then
                        expectedResultPresenterObject.FullBreathObject = CType(vInData.FullBreathObject, IFullBreathParameterTest)
                    End If
                ElseIf PlugInTestId = Common.PlugInConstants.LeakTestId Then
                    If Not vInData.LeakTestObject Is Nothing Then
                        expectedResultPresenterObject.LeakTestObject = CType(vInData.LeakTestObject, ILeakTest)
                    End If
                ElseIf PlugInTestId = Common.PlugInConstants.ContinuosFlowTestId Then
                    If Not vInData.ContinuousFlowTestObject Is Nothing Then
                        expectedResultPresenterObject.ContinuousFlowTestObject = CType(vInData.ContinuousFlowTestObject, IContinuousFlowTest)
                    End If
                End If

                ' Runs for every test id, including ids that matched no branch, in which case no
                ' test object has been passed on this call.
                expectedResultPresenterObject.ParseLimitsToDialog(PlugInTestId)
            End If

            Me.RefreshControl()

        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when initializing the class.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when initializing the class.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when initializing the class.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Has the same body as Refresh; this one serves IExpectedResultView callers and Initialize,
    ''' while Refresh implements IDialog.Refresh.
    ''' </summary>
    Public Sub RefreshControl()

        Try

            customControlObject.Refresh()

        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when refreshing the class.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when refreshing the class.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when refreshing the class.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Differs from SetFocusDialog only in raising RefreshScreen first; IDialog.SetFocus goes
    ''' through SetFocusDialog, so host focus requests never raise the event.
    ''' </summary>
    Public Sub SetFocus()

        Try

            RaiseEvent RefreshScreen()
            customControlObject.SetFocus()

        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when Setting the focus to the user control.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when Setting the focus to the user control.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when Setting the focus to the user control.", generalException.StackTrace)
            Throw
        End Try

    End Sub

#End Region

#End Region

#Region " IDialog Implementation "

#Region " Properties "

    ''' <summary>
    ''' This public property does not implement IDialog, and CallBackAnsurTypeLibIDialog below
    ''' carries the interface mapping. Both read and write the same callback on the custom control.
    ''' </summary>
    Public Property CallBack() As ICallBack
        Get
            Return customControlObject.CallBack()
        End Get
        Set(ByVal value As ICallBack)
            customControlObject.CallBack = value
        End Set
    End Property

    ''' <summary>
    ''' Gives IDialog callers the embedded control's window handle rather than the form's own
    ''' Handle; that is the same window Dock reparents.
    ''' </summary>
    Public ReadOnly Property ControlHandle() As Integer Implements AnsurTypeLib.IDialog.hWnd
        Get
            Return customControlObject.hWnd
        End Get
    End Property

    Public Property VisibleControl() As Boolean Implements AnsurTypeLib.IDialog.Visible
        Get
            Return customControlObject.Visible()
        End Get
        Set(ByVal Value As Boolean)
            customControlObject.Visible() = Value
        End Set
    End Property

    ''' <summary>
    ''' Forwards exactly as Locked does, so both properties read and write one lock state on the
    ''' custom control.
    ''' </summary>
    Public Property LockedControl() As Boolean
        Get
            Return customControlObject.Locked
        End Get
        Set(ByVal value As Boolean)
            customControlObject.Locked = value
        End Set
    End Property

    Private Property CallBackAnsurTypeLibIDialog() As ICallBack Implements AnsurTypeLib.IDialog.CallBack
        Get
            Return customControlObject.CallBack
        End Get
        Set(ByVal value As ICallBack)
            customControlObject.CallBack = value
        End Set
    End Property

    ''' <summary>
    ''' Reports the flag set by Dock and cleared by Undock; Unload leaves it unchanged.
    ''' </summary>
    Public ReadOnly Property IsDocked() As Boolean Implements AnsurTypeLib.IDialog.IsDocked
        Get
            Return controlDocked
        End Get
    End Property

    Public Property Locked() As Boolean Implements AnsurTypeLib.IDialog.Locked
        Get
            Return customControlObject.Locked
        End Get
        Set(ByVal value As Boolean)
            customControlObject.Locked = value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Moves the custom control's window under the host's window with Win32 SetParent. A handle of
    ''' 0 is ignored and leaves controlDocked unchanged, so Hide, Move and Show keep acting on the
    ''' form.
    ''' </summary>
    Public Sub Dock(ByVal parentHandle As Integer) Implements AnsurTypeLib.IDialog.Dock

        Try
            If parentHandle <> 0 Then
                NativeMethods.SetParent(CType(customControlObject.hWnd, IntPtr), CType(parentHandle, IntPtr))
                ' Set only after SetParent returns without an exception.
                controlDocked = True
            End If
        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when docking the user control.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when docking the user control.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when docking the user control.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' When docked, only the embedded control is hidden, because the form itself is not what the
    ''' host shows; otherwise the whole form is hidden.
    ''' </summary>
    Public Sub Hide() Implements AnsurTypeLib.IDialog.Hide

        Try
            If controlDocked = True Then
                customControlObject.Visible() = False
            Else
                MyBase.Hide()
            End If
        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when hiding the user control.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when hiding the user control.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when hiding the user control.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    ' Legacy functions. For the compatibiltty with the GUI

    Public Sub InitializeDialog(ByVal limitObject As Object)

        Try

            If Not limitObject Is Nothing Then
                limitDataObject = CType(limitObject, ILimitData)
            Else
                Throw New GasFlowAnalyzerException("Exception when object storing is nothing.")
            End If

            ' Setting the values to the screen.
            If expectedResultPresenterObject Is Nothing Then
                expectedResultPresenterObject = New ExpectedResultPresenter(Me)
            End If

            If Not expectedResultPresenterObject Is Nothing Then
                If PlugInTestId = Common.PlugInConstants.FullBreadthParameterTestId Then

                    ' limitObject is typed Object, so these property reads are late-bound and
                    ' resolved at run time, as in Initialize.
                    If Not limitObject.FullBreathObject Is Nothing Then
                        expectedResultPresenterObject.FullBreathObject = CType(limitObject.FullBreathObject, IFullBreathParameterTest)
                    End If

                ElseIf PlugInTestId = Common.PlugInConstants.LeakTestId Then
                    If Not limitObject.LeakTestObject Is Nothing Then
                        expectedResultPresenterObject.LeakTestObject = CType(limitObject.LeakTestObject, ILeakTest)
                    End If

                ElseIf PlugInTestId = Common.PlugInConstants.ContinuosFlowTestId Then
                    If Not limitObject.ContinuousFlowTestObject Is Nothing Then
                        expectedResultPresenterObject.ContinuousFlowTestObject = CType(limitObject.ContinuousFlowTestObject, IContinuousFlowTest)
                    End If

                End If

                ' The presenter parses limits before the custom control is initialized below, so
                ' any DefineLimits and ShowLimits calls it makes reach the view first.
                expectedResultPresenterObject.ParseLimitsToDialog(PlugInTestId)
            End If

            If Not customControlObject Is Nothing Then
                customControlObject.Initialize(limitObject)
            Else
                ' Throws after the presenter has already been given its data, so a failure here
                ' leaves limitDataObject and the presenter updated.
                Throw New GasFlowAnalyzerException("Exception when object storing is nothing.")
            End If

        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when initializing the class.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when initializing the class.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when initializing the class.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    Private Sub InitializeAnsurTypeLibIDialog(ByVal limitObject As Object) Implements AnsurTypeLib.IDialog.Initialize
        Me.InitializeDialog(limitObject)
    End Sub

    ''' <summary>
    ''' The host passes twips, and each value is converted to pixels separately on X and Y. At 96
    ''' DPI a pixel is 15 twips, so left 1500 and width 3000 become 100 and 200 pixels.
    ''' </summary>
    Public Sub Move(ByVal left As Single, ByVal top As Single, ByVal width As Single, ByVal height As Single) Implements AnsurTypeLib.IDialog.Move

        Try

            If controlDocked = True Then
                ' While docked, the control's bounds are set inside the host window it was
                ' reparented to.
                mctlObject.SetBounds(CInt(Compatibility.VB6.Support.TwipsToPixelsX(left)), CInt(Compatibility.VB6.Support.TwipsToPixelsY(top)), CInt(Compatibility.VB6.Support.TwipsToPixelsX(width)), CInt(Compatibility.VB6.Support.TwipsToPixelsY(height)))
            Else
                Me.SetBounds(CInt(Compatibility.VB6.Support.TwipsToPixelsX(left)), CInt(Compatibility.VB6.Support.TwipsToPixelsY(top)), CInt(Compatibility.VB6.Support.TwipsToPixelsX(width)), CInt(Compatibility.VB6.Support.TwipsToPixelsY(height)))
            End If

        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when calling move function in the user control.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when calling move function in the user control.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when calling move function in the user control.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' IDialog refresh forwards to the custom control and, unlike SetFocus, raises no event.
    ''' </summary>
    Public Sub Refresh() Implements AnsurTypeLib.IDialog.Refresh

        Try

            customControlObject.Refresh()

        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when refreshing the class.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when refreshing the class.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when refreshing the class.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    Public Sub SetFocusDialog()

        Try
            customControlObject.SetFocus()
        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when Setting the focus to the user control.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when Setting the focus to the user control.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when Setting the focus to the user control.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    Private Sub SetFocusAnsurTypeLibIDialog() Implements AnsurTypeLib.IDialog.SetFocus
        Me.SetFocusDialog()
    End Sub

    ''' <summary>
    ''' mode is ignored. When not docked, nothing is made visible here, so the form's own visibility
    ''' stays as it was.
    ''' </summary>
    Public Sub Show(Optional ByVal mode As Integer = 0) Implements AnsurTypeLib.IDialog.Show

        Try

            If controlDocked = True Then
                mctlObject.Visible = True
            End If

        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when calling Show function in the user control.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when calling Show function in the user control.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when calling Show function in the user control.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Reparents the control's window back under this form without checking controlDocked, so it
    ''' can run even when Dock was never called.
    ''' </summary>
    Public Sub Undock() Implements AnsurTypeLib.IDialog.Undock

        Try
            ' The form handle goes through Integer and back to IntPtr, to match the conversion
            ' Dock uses on the host's handle.
            NativeMethods.SetParent(CType(customControlObject.hWnd, IntPtr), CType(Me.Handle.ToInt32, IntPtr))
            controlDocked = False
        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when undocking the user control.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when undocking the user control.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when undocking the user control.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Returns the control's window to this form only when docked; controlDocked stays True
    ''' afterwards, so Hide, Move and Show still take their docked branches.
    ''' </summary>
    Public Sub Unload() Implements IDialog.Unload

        Try
            If controlDocked = True Then
                NativeMethods.SetParent(CType(customControlObject.hWnd, IntPtr), CType(Me.Handle.ToInt32, IntPtr))
            End If
        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when unloading the user control.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when unloading the user control.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when unloading the user control.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Presenter-facing call that defines one limit entry on the limit view; unit and operand lists
    ''' are passed through unchanged as single strings.
    ''' </summary>
    Public Sub DefineLimits(ByVal key As String, ByVal caption As String, ByVal unitList As String, ByVal operandList As String) Implements IExpectedResultView.DefineLimits

        Try
            If Not maxLimitView Is Nothing Then
                maxLimitView.DefineLimit(key, caption, unitList, operandList)
            End If

        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when defining the limits.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when defining the limits.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when defining the limits.", generalException.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Shows whatever limit data the last Initialize or InitializeDialog stored, or Nothing if
    ''' neither has run; nothing happens if CreateDialog has not run.
    ''' </summary>
    Public Sub ShowLimits() Implements IExpectedResultView.ShowLimits

        Try
            If Not maxLimitView Is Nothing Then
                maxLimitView.ShowLimitData(limitDataObject)
            End If

        Catch gfaException As GasFlowAnalyzerException
            LogError("Exception when showing the limits.", gfaException.StackTrace)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogError("Exception when showing the limits.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when showing the limits.", generalException.StackTrace)
            Throw
        End Try

    End Sub

#End Region

#End Region

#End Region

End Class

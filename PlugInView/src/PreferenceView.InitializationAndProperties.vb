' Implements the setup and property side of a Windows Forms preference control that a host drives
' through ICustomControl and IDialog and that a presenter drives through IPreferenceView. The
' constructor builds the designer controls and captures interface objects for five child views.
' Initialize then builds each child presenter, creates a PreferencePresenter, hands its entity and
' this view to every child, and loads the controls while an initialized flag is False. Later user
' edits update that shared entity and notify the host through SendChangeEvent. The IDialog members
' re-parent windows with SetParent and track a docked flag that changes how Hide, Show, Move and
' Unload behave, and several of them forward to the object held in CustomControl.
Imports TestElementLib
Imports Common
Imports System.Text
Imports System.Globalization
Imports PlugInPresenter
Imports System.Runtime.InteropServices
Imports AnsurTypeLib
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class PreferenceView
    Inherits System.Windows.Forms.UserControl
    Implements ICustomControl, IDialog, IPreferenceView

#Region "Constructor"

    ''' <summary>
    ''' Creates the preference control and its child views.
    ''' </summary>
    Public Sub New()
        ' Created before InitializeComponent, so these two objects exist even when the designer
        ' setup throws; HelpText collects the translated lines that Initialize appends.
        validateControlsClassObject = New ValidateControlsClass()
        HelpText = New StringBuilder()
        Try
            InitializeComponent()
            ' The child view controls only exist after InitializeComponent, so their interface
            ' objects are captured here; Initialize later sets flags, the preference entity and
            ' the owning view through these fields, not through the controls.
            IAdvancedViewObject = UcAdvanceView1.GetObject()
            IGasTypeViewObject = UcGasTypeView1.GetObject()
            IVT305GasTypeViewObject = Me.VT305GasTypeView.GetObject()
            ICorrectionModeViewObject = UcCorrectionModeView1.GetObject()
            IVT305CorrectionModeObject = UcVT305CorrectionModeView1.GetObject()
            ' commonClassObject supplies LanguageSet, which Initialize and
            ' TranslateVT305GasCorrectionText use for every translation, so both need construction
            ' to have reached this line.
            commonClassObject = New PlugInConstants()
        Catch ex As Common.GasFlowAnalyzerException
            ' Each catch logs the local time and stack trace and then uses Throw, which rethrows
            ' the same exception with its stack intact, so construction still fails for the
            ' caller.
            LogClass.LogMessages(Me, "Exception while initializing the components." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogClass.LogMessages(Me, "Exception while initializing the components." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while initializing the components." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Translate resource keys for label.
    ''' </summary>
    Private Sub TranslateVT305GasCorrectionText()
        Try
            ' Each of the three pieces is translated on its own and joined with CRLF, giving a
            ' three-line label; the joined text is then passed through Translate once more as a
            ' whole.
            Dim sb As New StringBuilder

            sb.Append(commonClassObject.LanguageSet.Translate("VTPlus", "Correction mode/Standard can be seen or "))
            sb.Append(vbCrLf)
            sb.Append(commonClassObject.LanguageSet.Translate("VTPlus", "selected on VT305 from its settings "))
            sb.Append(vbCrLf)
            sb.Append(commonClassObject.LanguageSet.Translate("VTPlus", "menu or config tool."))

            lblVT305GasCorrectionText.Text = commonClassObject.LanguageSet.Translate("VTPlus", sb.ToString)
        Catch ex As Common.GasFlowAnalyzerException
            ' Initialize calls this method, so a failure here is logged once here and again by
            ' Initialize's own catch before it reaches the host.
            LogClass.LogMessages(Me, "Exception during the click action for the PreferenceControl." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogClass.LogMessages(Me, "Exception during the click action for the PreferenceControl." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception during the click action for the PreferenceControl." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

#End Region

#Region "Control Methods"

    ''' <summary>
    ''' Function allows the user to determine if the Default Limit Item on or off. The default limit itme restricts the change of the default validation limits.
    ''' </summary>
    Private Sub chkNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNone.CheckedChanged
        Try
            ' Enabling follows the check box on every change, including changes made while
            ' loading, so the default limit field is greyed out whenever None is checked.
            If chkNone.Checked Then
                Me.nudDefaultLimit.Enabled = False
            Else
                Me.nudDefaultLimit.Enabled = True
            End If

            ' During LoadControls initialized is False, so a value set through NoneCheckedState
            ' there changes the screen but is neither written back to the entity nor reported to
            ' the host.
            If initialized Then
                preferencePresenterObject.PreferenceEntity.VentilatorTestSettingsField.Common.DefaultLimit.None.SetValue = Me.chkNone.Checked
                SendChangeEvent()
            End If

        Catch ex As Common.GasFlowAnalyzerException
            ' Errors from the entity write or the callback are logged and rethrown out of the
            ' event handler.
            LogClass.LogMessages(Me, "Exception during the check change action performed." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogClass.LogMessages(Me, "Exception during the check change action performed." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception during the check change action performed." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Positions the help text control when the control is resized.
    ''' </summary>
    Private Sub UCPreferenceScreen_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' These Single values hold twips; at 96 DPI one pixel is 15 twips.
        Dim helpWidth, topOffset, helpLeft, helpTop As Single
        ' The help text sits right below the tab control and is as wide as it.
        helpLeft = VB6.PixelsToTwipsX(tbctrlPreference.Left)
        ' The tab control's Top is added to its Height below, so the help text starts at the tab
        ' control's bottom edge measured from the top of this control.
        topOffset = VB6.PixelsToTwipsY(tbctrlPreference.Top)
        helpTop = VB6.PixelsToTwipsY(tbctrlPreference.Height)
        helpWidth = VB6.PixelsToTwipsX(tbctrlPreference.Width)
        ' Example: a tab control at Left 8, Top 4, Width 500 and Height 300 pixels gives help text
        ' bounds of 8, 304, 500 pixels and a fixed height of 975 twips, which is 65 pixels at 96
        ' DPI.
        AxXHelpText1.SetBounds(CInt(VB6.TwipsToPixelsX(helpLeft)), CInt(VB6.TwipsToPixelsY(helpTop + topOffset)), CInt(VB6.TwipsToPixelsX(helpWidth)), CInt(VB6.TwipsToPixelsY(975)))
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Notifies the host that the preferences have changed.
    ''' </summary>
    Public Sub SendChangeEvent()
        ' On Error Resume Next turns any exception from the host callback into a silent no-op, so
        ' the edit that triggered the event is not interrupted.
        On Error Resume Next
        ' The event is sent when initialized is True or a callback has been set, and it carries
        ' the name "Change" with an empty argument array.
        If initialized Or Not callBackObject Is Nothing Then
            callBackObject.SendEvent("Change", New Object() {})
        End If
    End Sub

    ''' <summary>
    ''' Initializes the child views, the presenter and the help text.
    ''' </summary>
    Public Sub Initialize(ByVal vInData As Object) Implements ICustomControl.Initialize
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The three help lines are appended, not replaced, so every further call to Initialize
            ' adds another copy of them to HelpText.
            HelpText.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20321::Enter preferences for the VTGasFlowAnalyzer Plug-In. Some of these settings can be"))
            HelpText.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20322::overridden in each test element's custom setup. If you change global unit settings you"))
            HelpText.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20323::must restart ansur before the changes take place."))
            ' The flag is cleared and passed to each child view before anything is loaded, which
            ' keeps the None check box handler from writing to the entity or raising Change while
            ' values are filled in.
            initialized = False
            IAdvancedViewObject.Initialize = initialized
            IGasTypeViewObject.Initialize = initialized
            IVT305GasTypeViewObject.Initialize = initialized
            ICorrectionModeViewObject.Initialize = initialized
            IVT305CorrectionModeObject.Initialize = initialized
            ' Each child creates its own presenter here, before the PreferencePresenter exists;
            ' the preference entity reaches the children only afterwards.
            UcAdvanceView1.InitializeAdvancedPresenter()
            UcGasTypeView1.InitializeGasTypePresenter()
            Me.VT305GasTypeView.InitializeGasTypePresenter()
            UcCorrectionModeView1.InitialiseCorrectionModePresenter()
            UcVT305CorrectionModeView1.InitialiseVT305CorrectionModePresenter()
            ' The presenter receives this control as its IPreferenceView and owns
            ' PreferenceEntity, the single object that all five child views and the None check box
            ' handler edit.
            preferencePresenterObject = New PreferencePresenter(Me)
            IAdvancedViewObject.PreferenceObject = preferencePresenterObject.PreferenceEntity
            IGasTypeViewObject.PreferenceObject = preferencePresenterObject.PreferenceEntity
            ICorrectionModeViewObject.PreferenceObject = preferencePresenterObject.PreferenceEntity
            IVT305GasTypeViewObject.PreferenceObject = preferencePresenterObject.PreferenceEntity
            IVT305CorrectionModeObject.PreferenceObject = preferencePresenterObject.PreferenceEntity
            ' Each child also receives this control as its owning preference view.
            IAdvancedViewObject.PreferenceView = Me
            IGasTypeViewObject.PreferenceView = Me
            ICorrectionModeViewObject.PreferenceView = Me
            IVT305GasTypeViewObject.PreferenceView = Me
            IVT305CorrectionModeObject.PreferenceView = Me
            ' LoadControls gets whatever PreferenceValue held before the call; afterwards the
            ' field is replaced by the presenter's entity, so PreferenceValue then returns the
            ' object being edited.
            preferencePresenterObject.LoadControls(preferenceDataObject)
            preferenceDataObject = CType(preferencePresenterObject.PreferenceEntity, PlugInDTO.Preference)
            ' Only now is the flag set and passed to every child, so later edits count as user
            ' changes that update the entity and notify the host.
            initialized = True
            IAdvancedViewObject.Initialize = initialized
            IVT305GasTypeViewObject.Initialize = initialized
            IGasTypeViewObject.Initialize = initialized
            ICorrectionModeViewObject.Initialize = initialized
            IVT305CorrectionModeObject.Initialize = initialized
            TranslateVT305GasCorrectionText()
            ' ReadOnly on a NumericUpDown blocks typing but still lets the up and down buttons
            ' change the value, here in steps of 10; the white back colour keeps the field from
            ' looking disabled.
            nudVT305RelativeHumidity.Increment = 10
            nudVT305RelativeHumidity.ReadOnly = True
            nudVT305RelativeHumidity.BackColor = Color.White
            Me.Cursor = Cursors.Default
        Catch ex As Common.GasFlowAnalyzerException
            ' If the failure happens before initialized is set to True, the flag stays False and
            ' the None check box stays disconnected from the entity.
            LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Shadows replaces the base Refresh for callers using this class or ICustomControl and simply
    ''' repaints through the base control.
    ''' </summary>
    Public Shadows Sub Refresh() Implements ICustomControl.Refresh
        MyBase.Refresh()
    End Sub

    ''' <summary>
    ''' Only makes the tab control visible; no control is given keyboard focus.
    ''' </summary>
    Public Sub SetFocus() Implements ICustomControl.SetFocus
        tbctrlPreference.Visible = True
    End Sub

    ''' <summary>
    ''' Writes the preference values to the controls.
    ''' </summary>
    Public Sub SetViewControls()
        Try
            ' Calling this before Initialize has created the presenter has no effect.
            If preferencePresenterObject IsNot Nothing Then preferencePresenterObject.SetControls()
        Catch ex As Common.GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As COMException
            LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ERROR)
            Throw
        End Try
    End Sub

#End Region

#Region "IDialog Members"

    Public Shadows Sub Dock(ByVal hWndParent As Integer) Implements IDialog.Dock
        ' A zero parent handle is ignored and leaves docked unchanged; otherwise this control's
        ' window becomes a child of the host window, and the docked flag then changes how Hide,
        ' Move, Show and Unload act.
        If hWndParent <> 0 Then
            NativeMethods.SetParent(CType(hWnd, IntPtr), CType(hWndParent, IntPtr))
            docked = True
        End If
    End Sub

    Public Shadows Sub Hide() Implements IDialog.Hide
        ' When docked only Visible is cleared, so the window stays attached to the host; when
        ' undocked the base Hide is used.
        If docked Then
            MyBase.Visible = False
        Else
            MyBase.Hide()
        End If
    End Sub

    Public Sub Initialize1(ByVal vInData As Object) Implements IDialog.Initialize
        ' Forwards to the object held in CustomControl and does nothing when none has been
        ' assigned.
        If ICustomControlObject IsNot Nothing Then ICustomControlObject.Initialize(vInData)
    End Sub

    Public ReadOnly Property IsDocked() As Boolean Implements IDialog.IsDocked
        Get
            Return docked
        End Get
    End Property

    ''' <summary>
    ''' This and the ICustomControl CallBack property share callBackObject, so a callback set
    ''' through either interface is the one SendChangeEvent uses.
    ''' </summary>
    Private Property IDialog_CallBack() As ICallBack Implements IDialog.CallBack
        Get
            Return callBackObject
        End Get
        Set(ByVal value As ICallBack)
            callBackObject = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards to the CustomControl object without a Nothing check, so CustomControl must be
    ''' assigned before this is read or written.
    ''' </summary>
    Private Property IDialog_Locked() As Boolean Implements IDialog.Locked
        Get
            Return ICustomControlObject.Locked
        End Get
        Set(ByVal value As Boolean)
            ICustomControlObject.Locked = value
        End Set
    End Property

    ''' <summary>
    ''' Arguments arrive in twips and are converted to pixels, so at 96 DPI a width of 1440 twips
    ''' becomes 96 pixels; both branches apply the same bounds.
    ''' </summary>
    Public Shadows Sub Move(ByVal rLeft As Single, ByVal rTop As Single, ByVal rWidth As Single, ByVal rHeight As Single) Implements IDialog.Move
        If docked Then
            Me.SetBounds(CInt(VB6.TwipsToPixelsX(rLeft)), CInt(VB6.TwipsToPixelsY(rTop)), CInt(VB6.TwipsToPixelsX(rWidth)), CInt(VB6.TwipsToPixelsY(rHeight)))
        Else
            Me.SetBounds(CInt(VB6.TwipsToPixelsX(rLeft)), CInt(VB6.TwipsToPixelsY(rTop)), CInt(VB6.TwipsToPixelsX(rWidth)), CInt(VB6.TwipsToPixelsY(rHeight)))
        End If
    End Sub

    Public Sub Refresh2() Implements IDialog.Refresh
        ' Forwards to CustomControl, which must be assigned first.
        ICustomControlObject.Refresh()
    End Sub

    Public Sub SetFocus1() Implements IDialog.SetFocus
        ' Forwards to CustomControl, which must be assigned first.
        ICustomControlObject.SetFocus()
    End Sub

    Public Shadows Sub Show(Optional ByVal lMode As Integer = 0) Implements IDialog.Show
        ' Acts only when docked, showing the CustomControl object and selecting the first tab;
        ' lMode is not read.
        If docked Then
            ICustomControlObject.Visible = True
            tbctrlPreference.SelectedIndex = 0
        End If
    End Sub

    Public Sub Undock() Implements IDialog.Undock
        ' The custom control's window is re-parented under this control's own handle. The docked
        ' flag is cleared.
        NativeMethods.SetParent(CType(ICustomControlObject.hWnd, IntPtr), CType(Me.Handle.ToInt32(), IntPtr))
        ' The flag is cleared even when the control was never docked, so IsDocked reads False
        ' afterwards.
        docked = False
    End Sub

    Public Sub Unload() Implements IDialog.Unload
        ' Undocked controls are left alone; when docked the CustomControl window is moved back
        ' under this control and clickCounter is reset to zero, while docked itself stays True.
        If docked Then
            NativeMethods.SetParent(CType(ICustomControlObject.hWnd, IntPtr), CType(Me.Handle.ToInt32(), IntPtr))
            If clickCounter > 0 Then clickCounter = 0
        End If
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Shares callBackObject with IDialog.CallBack.
    ''' </summary>
    Public Property CallBack() As ICallBack Implements ICustomControl.CallBack
        Get
            Return callBackObject
        End Get
        Set(ByVal value As ICallBack)
            callBackObject = value
        End Set
    End Property

    Public ReadOnly Property hWnd() As Integer Implements ICustomControl.hWnd, IDialog.hWnd
        Get
            ' Reading Handle creates the window handle when it does not exist yet; Dock passes
            ' this value to SetParent.
            Return Me.Handle.ToInt32()
        End Get
    End Property

    Public Property Locked() As Boolean Implements ICustomControl.Locked
        Get
            Return isLocked
        End Get
        Set(ByVal value As Boolean)
            ' Only a real change updates isLocked; locking disables the whole tab control and with
            ' it every input on its pages.
            If Not value = isLocked Then
                isLocked = value
                tbctrlPreference.Enabled = Not isLocked
            End If
        End Set
    End Property

    ''' <summary>
    ''' Both interfaces read and write the same base Visible through this Shadows property.
    ''' </summary>
    Public Shadows Property Visible() As Boolean Implements ICustomControl.Visible, IDialog.Visible
        Get
            Return MyBase.Visible
        End Get
        Set(ByVal value As Boolean)
            MyBase.Visible = value
        End Set
    End Property

    Public Property NoneCheckedState() As Boolean Implements IPreferenceView.NoneCheckedState
        Get
            Return chkNone.Checked
        End Get
        Set(ByVal value As Boolean)
            ' Setting a different value raises CheckedChanged, so the write runs through
            ' chkNone_CheckedChanged and enables or disables the default limit field.
            chkNone.Checked = value
        End Set
    End Property

    Public WriteOnly Property NoneLabel() As String Implements IPreferenceView.NoneLabel
        Set(ByVal value As String)
            chkNone.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Supplies the data LoadControls receives during Initialize and afterwards holds the
    ''' presenter's entity.
    ''' </summary>
    Public Property PreferenceValue() As PlugInDTO.Preference
        Get
            Return preferenceDataObject
        End Get
        Set(ByVal value As PlugInDTO.Preference)
            preferenceDataObject = value
        End Set
    End Property

    ''' <summary>
    ''' The object that Initialize1, IDialog_Locked, Refresh2, SetFocus1, Show, Undock and Unload
    ''' forward to.
    ''' </summary>
    Public Property CustomControl() As ICustomControl
        Get
            Return ICustomControlObject
        End Get
        Set(ByVal value As ICustomControl)
            ICustomControlObject = value
        End Set
    End Property

    ''' <summary>
    ''' Filled by the constructor from UcAdvanceView1; Initialize configures whatever object this
    ''' holds at that moment, so a replacement has to be set before Initialize.
    ''' </summary>
    Public Property AdvanceView() As IAdvancedView Implements IPreferenceView.AdvanceView
        Get
            Return IAdvancedViewObject
        End Get
        Set(ByVal value As IAdvancedView)
            IAdvancedViewObject = value
        End Set
    End Property

    ''' <summary>
    ''' Filled by the constructor from UcGasTypeView1 and, like the other child views, configured by
    ''' Initialize.
    ''' </summary>
    Public Property GasTypeView() As IGasTypeView Implements IPreferenceView.GasTypeView
        Get
            Return IGasTypeViewObject
        End Get
        Set(ByVal value As IGasTypeView)
            IGasTypeViewObject = value
        End Set
    End Property

    ''' <summary>
    ''' Filled by the constructor from VT305GasTypeView.
    ''' </summary>
    Public Property VT305GasType() As IVT305GasType Implements IPreferenceView.VT305GasType
        Get
            Return IVT305GasTypeViewObject
        End Get
        Set(ByVal value As IVT305GasType)
            IVT305GasTypeViewObject = value
        End Set
    End Property

    ''' <summary>
    ''' Filled by the constructor from UcCorrectionModeView1.
    ''' </summary>
    Public Property CorrectionModeView() As ICorrectionModeView Implements IPreferenceView.CorrectionModeView
        Get
            Return ICorrectionModeViewObject
        End Get
        Set(ByVal value As ICorrectionModeView)
            ICorrectionModeViewObject = value
        End Set
    End Property

    ''' <summary>
    ''' Filled by the constructor from UcVT305CorrectionModeView1.
    ''' </summary>
    Public Property VT305CorrectionMode() As IVT305CorrectionMode Implements IPreferenceView.VT305CorrectionMode
        Get
            Return IVT305CorrectionModeObject
        End Get
        Set(ByVal value As IVT305CorrectionMode)
            IVT305CorrectionModeObject = value
        End Set
    End Property

    Public Property AirwayPressureUnitSelectedIndex() As Integer Implements IPreferenceView.AirwayPressureUnitSelectedIndex
        Get
            ' Returns -1 when no unit is selected.
            Return cboAirwayPressureUnit.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            cboAirwayPressureUnit.SelectedIndex = value
        End Set
    End Property

    Public Property AirwayPressureUnitCombo() As KeyValuePair(Of Integer, String) Implements IPreferenceView.AirwayPressureUnitCombo
        Get
            ' With nothing selected, converting Nothing to the KeyValuePair structure gives a pair
            ' with Key 0 and Value Nothing.
            Return CType(cboAirwayPressureUnit.SelectedItem, KeyValuePair(Of Integer, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Integer, String))
            ' Each assignment appends one item instead of replacing the list, so the presenter
            ' fills the list with one assignment per unit and loading twice adds duplicates; items
            ' show Value and carry Key.
            cboAirwayPressureUnit.DisplayMember = "Value"
            cboAirwayPressureUnit.ValueMember = "Key"
            cboAirwayPressureUnit.Items.Add(value)
        End Set
    End Property

    Public WriteOnly Property AirwayPressureUnitLabel() As String Implements IPreferenceView.AirwayPressureUnitLabel
        Set(ByVal value As String)
            lblAirwayPressureUnit.Text = value
        End Set
    End Property

    Public WriteOnly Property AmbientTemperatureLabel() As String Implements IPreferenceView.AmbientTemperatureLabel
        Set(ByVal value As String)
            lblAmbientTemperature.Text = value
        End Set
    End Property

    Public Property AmbientTemperatureNumericUpDown() As Double Implements IPreferenceView.AmbientTemperatureNumericUpDown
        Get
            ' The control's Decimal is widened to Double; in the setter, a value outside the
            ' control's Minimum and Maximum makes NumericUpDown throw ArgumentOutOfRangeException.
            Return Convert.ToDouble(nudAmbientTemperature.Value)
        End Get
        Set(ByVal value As Double)
            nudAmbientTemperature.Value = CDec(value)
        End Set
    End Property

    Public Property BarometricPressureUnitCombo() As KeyValuePair(Of Integer, String) Implements IPreferenceView.BarometricPressureUnitCombo
        Get
            Return CType(cboBarometricPressureUnit.DataSource, KeyValuePair(Of Integer, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Integer, String))
            ' Appends one item per assignment, the same way as the airway pressure list.
            cboBarometricPressureUnit.DisplayMember = "Value"
            cboBarometricPressureUnit.ValueMember = "Key"
            cboBarometricPressureUnit.Items.Add(value)
        End Set
    End Property

    Public WriteOnly Property BarometricPressureUnitLabel() As String Implements IPreferenceView.BarometricPressureUnitLabel
        Set(ByVal value As String)
            lblBarometricPressureUnit.Text = value
        End Set
    End Property

    Public Property BarometricPressureUnitSelectedIndex() As Integer Implements IPreferenceView.BarometricPressureUnitSelectedIndex
        Get
            Return cboBarometricPressureUnit.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' The index must lie between -1 and the item count minus one, or the ComboBox throws
            ' ArgumentOutOfRangeException.
            cboBarometricPressureUnit.SelectedIndex = value
        End Set
    End Property

    Public Property FlowUnitCombo() As KeyValuePair(Of Integer, String) Implements IPreferenceView.FlowUnitCombo
        Get
            Return CType(cboFlowUnit.DataSource, KeyValuePair(Of Integer, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Integer, String))
            ' Appends one item per assignment; repeated loading adds duplicates.
            cboFlowUnit.DisplayMember = "Value"
            cboFlowUnit.ValueMember = "Key"
            cboFlowUnit.Items.Add(value)
        End Set
    End Property

    Public WriteOnly Property FlowUnitLabel() As String Implements IPreferenceView.FlowUnitLabel
        Set(ByVal value As String)
            lblFLowUnit.Text = value
        End Set
    End Property

    Public Property FlowUnitSelectedIndex() As Integer Implements IPreferenceView.FlowUnitSelectedIndex
        Get
            Return cboFlowUnit.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Valid indexes run from -1 to the item count minus one.
            cboFlowUnit.SelectedIndex = value
        End Set
    End Property

    Public WriteOnly Property GasTemperatureLabel() As String Implements IPreferenceView.GasTemperatureLabel
        Set(ByVal value As String)
            lblGasTemperature.Text = value
        End Set
    End Property

    Public Property VTPlusMobileGasTemperatureNumericUpDown() As Double Implements IPreferenceView.VTPlusMobileGasTemperatureNumericUpDown
        Get
            ' Converted between the control's Decimal and Double; the setter must stay within the
            ' control's range.
            Return Convert.ToDouble(nudGasTemperature.Value)
        End Get
        Set(ByVal value As Double)
            nudGasTemperature.Value = CDec(value)
        End Set
    End Property

    Public Property HighPressureUnitCombo() As KeyValuePair(Of Integer, String) Implements IPreferenceView.HighPressureUnitCombo
        Get
            Return CType(cboHighPressureUnit.DataSource, KeyValuePair(Of Integer, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Integer, String))
            ' Appends one item per assignment, showing Value and carrying Key.
            cboHighPressureUnit.DisplayMember = "Value"
            cboHighPressureUnit.ValueMember = "Key"
            cboHighPressureUnit.Items.Add(value)
        End Set
    End Property

    Public WriteOnly Property HighPressureUnitLabel() As String Implements IPreferenceView.HighPressureUnitLabel
        Set(ByVal value As String)
            lblHighPressureUnit.Text = value
        End Set
    End Property

    Public Property HighPressureUnitSelectedIndex() As Integer Implements IPreferenceView.HighPressureUnitSelectedIndex
        Get
            Return cboHighPressureUnit.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            cboHighPressureUnit.SelectedIndex = value
        End Set
    End Property

    Public Property IERatioUnitCombo() As KeyValuePair(Of Integer, String) Implements IPreferenceView.IERatioUnitCombo
        Get
            Return CType(cboIERatioUnit.DataSource, KeyValuePair(Of Integer, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Integer, String))
            ' Appends one item per assignment, showing Value and carrying Key.
            cboIERatioUnit.DisplayMember = "Value"
            cboIERatioUnit.ValueMember = "Key"
            cboIERatioUnit.Items.Add(value)
        End Set
    End Property

    Public WriteOnly Property IERatioUnitLabel() As String Implements IPreferenceView.IERatioUnitLabel
        Set(ByVal value As String)
            lblIERatioUnit.Text = value
        End Set
    End Property

    Public Property IERatioUnitSelectedIndex() As Integer Implements IPreferenceView.IERatioUnitSelectedIndex
        Get
            Return cboIERatioUnit.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            cboIERatioUnit.SelectedIndex = value
        End Set
    End Property

    Public Property LowPressureUnitCombo() As KeyValuePair(Of Integer, String) Implements IPreferenceView.LowPressureUnitCombo
        Get
            Return CType(cboLowPressureUnit.DataSource, KeyValuePair(Of Integer, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Integer, String))
            ' Appends one item per assignment to the low pressure list.
            cboLowPressureUnit.DisplayMember = "value"
            cboLowPressureUnit.ValueMember = "Key"
            cboLowPressureUnit.Items.Add(value)
        End Set
    End Property

    Public WriteOnly Property LowPressureUnitLabel() As String Implements IPreferenceView.LowPressureUnitLabel
        Set(ByVal value As String)
            lblLowPressureUnit.Text = value
        End Set
    End Property

    Public Property LowPressureUnitSelectedIndex() As Integer Implements IPreferenceView.LowPressureUnitSelectedIndex
        Get
            Return cboLowPressureUnit.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            cboLowPressureUnit.SelectedIndex = value
        End Set
    End Property

    Public Property VTPlusFlowPortSensorCombo() As KeyValuePair(Of Integer, String) Implements IPreferenceView.VTPlusFlowPortSensorCombo
        Get
            Return CType(cboVTPlusFlowPortSensor.DataSource, KeyValuePair(Of Integer, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Integer, String))
            ' Appends one sensor entry per assignment; the items show Value and carry Key.
            cboVTPlusFlowPortSensor.DisplayMember = "Value"
            cboVTPlusFlowPortSensor.ValueMember = "Key"
            cboVTPlusFlowPortSensor.Items.Add(value)
        End Set
    End Property

#End Region

End Class

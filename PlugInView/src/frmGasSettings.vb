' Edits inspiratory and expiratory temperature and relative humidity, plus the value in
' nudVT305RelativeHumidity, against an IPreference object. The owner sets PreferenceObject and
' optionally PreferenceView, then calls InitializeGasSettingsPresenter. That call builds a
' GasSettingsPresenter, fills the controls while not yet initialized, saves the correction-mode
' value and sets the initialized flag. The flag gates the numeric-box handlers, which then either
' call SendChangeEvent on the preference view or reapply range, decimals and default through
' ValidateControlsClass. Load enables group boxes from device flags. OK copies the five box values
' into the preference and raises okClickHandle, while Cancel restores the saved correction mode.
Imports PlugInPresenter
Imports System.Globalization
Imports System.ComponentModel
Imports System.Collections.Generic
Imports PlugInDTO

''' <summary>
''' The interface members in the Properties region expose captions, numeric values and the
''' initialized state. GasSettingsPresenter receives Me when it is created in
''' InitializeGasSettingsPresenter.
''' </summary>
Public Class frmGasSettings
    Implements IGasSettings

    ''' <summary>
    ''' Stays False until InitializeGasSettingsPresenter finishes without an exception. While it is
    ''' False, the ValueChanged, KeyUp and LostFocus handlers do nothing, so values written during
    ''' loading cause no change notification. The relative-humidity Leave handlers act only in that
    ''' False state. Nothing in this class sets the flag back to False except the Initialize
    ''' property, and doing so makes the next initialization reload every control.
    ''' </summary>
    Private initialized As Boolean
    ''' <summary>
    ''' One ValidateControlsClass instance serves every numeric box. UpDownConfigure receives a
    ''' preference entry's MinValue and MaxValue, and UpDownControlLeave receives its NoofDecimals
    ''' and DefaultValue.
    ''' </summary>
    Dim validateControlsClassObject As New Common.ValidateControlsClass()
    ''' <summary>
    ''' IPreference Object
    ''' </summary>
    ''' <remarks></remarks>
    Dim IPreferenceObject As PlugInDTO.IPreference
    '''<summary>
    '''Declaring Interface Object for PreferenceView
    '''</summary>
    '''<remarks></remarks>
    Dim IPreferenceViewObject As IPreferenceView
    '''<summary>
    '''Declaring Preference View Object for Set/Get Property
    '''</summary>
    '''<remarks></remarks>
    Dim preferenceViewObject As PreferenceView
    ''' <summary>
    ''' Declaring GasSettingsPresenter object for abstraction among layers
    ''' </summary>
    ''' <remarks></remarks>
    Dim GasSettingsPresenterObject As GasSettingsPresenter
    ''' <summary>
    ''' Holds previous GasSettings value in case of Mimic
    ''' </summary>
    ''' <remarks></remarks>
    Dim PreviousGasSettingsvalue As Integer
    ''' <summary>
    ''' Stores whether VTmobile is enabled or not. the information is being passed from device access
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared bVTMobile As Boolean
    ''' <summary>
    ''' Stores the information whether vt305 is enabled or not. The information is passed on from device access
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared bVT305 As Boolean
    ''' <summary>
    ''' Stores the information whether vtplus is enabled or not. Information is being retrieved from device access
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared bVTPlus As Boolean
    ''' <summary>
    '''Declaring Common object for set/ get property
    ''' </summary>
    ''' <remarks></remarks>
    Dim commonClassObject As New Common.PlugInConstants()

    Public Shared GasCorrModeVT305 As String

#Region "Properties"

    ''' <summary>
    ''' The write-only caption properties only copy text onto a group box or label. There is no
    ''' getter, so the text cannot be read back through IGasSettings.
    ''' </summary>
    Public WriteOnly Property ExpiratoryGasSettingsName() As String Implements IGasSettings.ExpiratoryGasSettingsName
        Set(ByVal value As String)
            gbExpiratoryGasSettings.Text = value
        End Set
    End Property

    Public WriteOnly Property ExpiratoryRelativeHumidityLabel() As String Implements IGasSettings.ExpiratoryRelativeHumidityLabel
        Set(ByVal value As String)
            lblExpiratoryRelativeHumidity.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Converts between the interface's Double and the control's Decimal. Assigning a value outside
    ''' the box's Minimum to Maximum range makes NumericUpDown throw ArgumentOutOfRangeException, so
    ''' the range must be in place before a value is pushed in. Reading goes through CDbl, so the
    ''' Decimal shown is returned as the nearest Double.
    ''' </summary>
    Public Property ExpiratoryRelativeHumidityNumericUpDown() As Double Implements IGasSettings.ExpiratoryRelativeHumidityNumericUpDown
        Get
            Return CDbl(nudExpiratoryRelativeHumidity.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryRelativeHumidity.Value = CDec(value)
        End Set
    End Property

    Public WriteOnly Property VT305RelativeHumidityLabel() As String Implements IGasSettings.VT305RelativeHumidityLabel
        Set(ByVal value As String)
            lblVT305RelativeHumidity.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Same Double to Decimal bridge for nudVT305RelativeHumidity. EnableGasSettingsUsercontrol
    ''' makes that box read-only, so apart from this setter its value changes through the spin
    ''' buttons.
    ''' </summary>
    Public Property VT305RelativeHumidityNumericUpDown() As Double Implements IGasSettings.VT305RelativeHumidityNumericUpDown
        Get
            Return CDbl(nudVT305RelativeHumidity.Value)
        End Get
        Set(ByVal value As Double)
            nudVT305RelativeHumidity.Value = CDec(value)
        End Set
    End Property

    Public WriteOnly Property ExpiratoryTemperatureLabel() As String Implements IGasSettings.ExpiratoryTemperatureLabel
        Set(ByVal value As String)
            lblExpiratoryTemperature.Text = value
        End Set
    End Property

    Public Property ExpiratoryTemperatureNumericUpDown() As Double Implements IGasSettings.ExpiratoryTemperatureNumericUpDown
        Get
            Return CDbl(nudExpiratoryTemperature.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryTemperature.Value = CDec(value)
        End Set
    End Property

    ''' <summary>
    ''' Exposes the same flag the handlers test. Setting it False from outside lets the next
    ''' InitializeGasSettingsPresenter call reload the controls, and it also switches the
    ''' relative-humidity Leave handlers back on.
    ''' </summary>
    Public Property Initialize() As Boolean Implements IGasSettings.Initialize
        Get
            Return initialized
        End Get
        Set(ByVal value As Boolean)
            initialized = value
        End Set
    End Property

    Public WriteOnly Property InspiratoryGasSettingsName() As String Implements IGasSettings.InspiratoryGasSettingsName
        Set(ByVal value As String)
            gbInspiratoryGasSettings.Text = value
        End Set
    End Property

    Public WriteOnly Property InspiratoryRelativeHumidityLabel() As String Implements IGasSettings.InspiratoryRelativeHumidityLabel
        Set(ByVal value As String)
            lblInspiratoryHumidity.Text = value
        End Set
    End Property

    Public Property InspiratoryRelativeHumidityNumericUpDown() As Double Implements IGasSettings.InspiratoryRelativeHumidityNumericUpDown
        Get
            Return CDbl(nudInspiratoryRelativeHumidity.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryRelativeHumidity.Value = CDec(value)
        End Set
    End Property

    Public WriteOnly Property InspiratoryTemperatureLabel() As String Implements IGasSettings.InspiratoryTemperatureLabel
        Set(ByVal value As String)
            lblInspiratoryTemperature.Text = value
        End Set
    End Property

    Public Property InspiratoryTemperatureNumericUpDown() As Double Implements IGasSettings.InspiratoryTemperatureNumericUpDown
        Get
            Return CDbl(nudInspiratoryTemperature.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryTemperature.Value = CDec(value)
        End Set
    End Property

    ''' <summary>
    ''' Holds the preference that every handler dereferences. It must be assigned, here or by
    ''' InitializeGasSettingsPresenter, before any Leave, LostFocus or ValueChanged path that reads
    ''' it runs; otherwise a NullReferenceException follows.
    ''' </summary>
    Public Property PreferenceObject() As PlugInDTO.IPreference Implements IGasSettings.PreferenceObject
        Get
            Return IPreferenceObject
        End Get
        Set(ByVal value As PlugInDTO.IPreference)
            IPreferenceObject = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as the concrete PreferenceView type. Any other type makes CType throw
    ''' InvalidCastException, while Nothing is accepted. When it is Nothing, the ValueChanged and
    ''' KeyUp handlers fall back to reconfiguring the box's range locally instead of calling
    ''' SendChangeEvent.
    ''' </summary>
    Public Property PreferenceView() As Object Implements IGasSettings.PreferenceView
        Get
            Return preferenceViewObject
        End Get
        Set(ByVal value As Object)
            preferenceViewObject = CType(value, PreferenceView)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Only the correction mode is rolled back, to the value captured at the end of
    ''' InitializeGasSettingsPresenter. The five numeric values reach the preference only in
    ''' btn_Ok_Click, so closing here leaves the stored values as they were and raises no
    ''' okClickHandle.
    ''' </summary>
    Private Sub btn_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Cancel.Click
        IPreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue = PreviousGasSettingsvalue
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only builds the designer controls. The preference, view and presenter arrive later, so any
    ''' ValueChanged raised while designer code sets values finds initialized False and does
    ''' nothing.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' This function is used to write error message into common log file
    ''' </summary>
    ''' <param name="text">Text to be logged</param>
    ''' <param name="exception">Exception whose stack trace has to be logged </param>
    ''' <param name="messageType">Error/Information/Warning </param>
    ''' <remarks></remarks>
    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messageType As Common.EnumMessageType = 1)

        ' Joins the message and the stack-trace text with no separator, then passes them to
        ' LogClass with the given message type. Every caller in this class passes 1 explicitly,
        ' which is the same as the default.
        Try
            Dim builder As New Text.StringBuilder
            builder.Append(text)
            builder.Append(exception)

            Common.LogClass.LogMessages(Me, builder.ToString, messageType)
        Catch excep As Exception

            ' If logging itself fails, the failure goes to the trace output and is rethrown.
            ' Because LogError is called from inside Catch blocks, that new exception then
            ' replaces the one being handled.
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & excep.StackTrace())
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' This method is used for Initializing the GasSettingsPresenter Object which is used for
    ''' abstraction between the Presenter and View layer. Subscribing to all the events.
    ''' </summary>
    ''' <param name="objPreference">PreferenceDTO object initialized from DataService class</param>
    ''' <remarks></remarks>
    Public Sub InitializeGasSettingsPresenter(ByVal objPreference As PlugInDTO.IPreference)
        ' Can be called more than once on the same form. Each call replaces the preference and
        ' builds a new presenter, but the controls are loaded only while initialized is False.
        Try
            IPreferenceObject = objPreference

            'This is a reused usercontrol hence iniitaising the presenter everytime
            GasSettingsPresenterObject = New GasSettingsPresenter(Me)

            ' Loading runs before initialized becomes True, so any ValueChanged events raised
            ' while the presenter fills the boxes skip both SendChangeEvent and the range
            ' handling.
            If Not initialized Then
                'Load the controls
                GasSettingsPresenterObject.LoadControls(objPreference)
                ' The correction-mode user control gets its presenter before LoadGasControl fills
                ' it from the same preference object.
                CorrectionModeViewControl.InitialiseCorrectionModePresenter()
                CorrectionModeViewControl.LoadGasControl(objPreference)
            End If
            ' Captured on every call, after any loading, so Cancel restores whatever correction
            ' mode the preference held when the dialog was last initialized. Example: if SetValue
            ' is 2 here and becomes 3 while the dialog is open, Cancel writes 2 back.
            PreviousGasSettingsvalue = IPreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue

            ' Set last, so an exception anywhere above leaves the flag False and the next call
            ' repeats the full load.
            initialized = True

        Catch excep As Common.GasFlowAnalyzerException

            ' Each of the three Catch clauses logs the same message with the current time and
            ' stack trace, then rethrows. The caller therefore still receives the original
            ' exception, whichever type it was.
            Common.LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception
            Common.LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub

#Region "NumericUpDown Management"

#Region "Expiratory Relative Humidity"

    ''' <summary>
    ''' Selects the box's text starting at position 0, with a length given by Len of the current
    ''' Decimal value, so typed digits replace the highlighted part. KeyUp also calls this handler
    ''' directly once the value has reached Maximum.
    ''' </summary>
    Private Sub nudExpiratoryRelativeHumidity_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExpiratoryRelativeHumidity.Enter
        Try
            nudExpiratoryRelativeHumidity.Select(0, Len(nudExpiratoryRelativeHumidity.Value))
        Catch excep As Common.GasFlowAnalyzerException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As Exception

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' nudVT305RelativeHumidity.Enter is also handled by nudRelativeHumidity_Enter in the last
    ''' region, so every entry performs this same selection twice.
    ''' </summary>
    Private Sub nudVT305RelativeHumidity_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudVT305RelativeHumidity.Enter
        Try
            nudVT305RelativeHumidity.Select(0, Len(nudVT305RelativeHumidity.Value))
        Catch excep As Common.GasFlowAnalyzerException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As Exception

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing before initialization. With a preference view, it only notifies the view
    ''' through SendChangeEvent. Without one, it chooses by the current value. Example: with Maximum
    ''' 100, a value of 45 runs nudExpiratoryRelativeHumidity_ValueChanged, which reapplies MinValue
    ''' and MaxValue. A value of 100 instead reselects the text through the Enter handler, so the
    ''' next key overwrites it.
    ''' </summary>
    Private Sub nudExpiratoryRelativeHumidity_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudExpiratoryRelativeHumidity.KeyUp
        Try
            If initialized Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    'As the .Value for numericupdown is not accessible updatebinding doesn't work as expected. Thus when user inputs
                    'all the values .value is updated with the new value only after maximum create limit is reached. this until that happens 
                    If nudExpiratoryRelativeHumidity.Value < nudExpiratoryRelativeHumidity.Maximum Then
                        ' Passing Nothing for sender and e has no effect on the result, because
                        ' the ValueChanged handler reads neither. Since initialized is True and
                        ' there is no preference view, that handler goes straight to
                        ' UpDownConfigure.
                        nudExpiratoryRelativeHumidity_ValueChanged(Nothing, Nothing)
                    Else
                        nudExpiratoryRelativeHumidity_Enter(nudExpiratoryRelativeHumidity, New EventArgs)
                    End If
                End If
            End If
        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' nudVT305RelativeHumidity.KeyUp is handled here and again by nudRelativeHumidity_KeyUp. With
    ''' a preference view set, SendChangeEvent is therefore called twice per key release.
    ''' </summary>
    Private Sub nudVT305RelativeHumidity_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudVT305RelativeHumidity.KeyUp
        Try
            If initialized Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    'As the .Value for numericupdown is not accessible updatebinding doesn't work as expected. Thus when user inputs
                    'all the values .value is updated with the new value only after maximum create limit is reached. this until that happens 
                    If nudVT305RelativeHumidity.Value < nudVT305RelativeHumidity.Maximum Then
                        nudVT305RelativeHumidity_ValueChanged(Nothing, Nothing)
                    Else
                        nudVT305RelativeHumidity_Enter(nudVT305RelativeHumidity, New EventArgs)
                    End If
                End If
            End If
        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Unlike the LostFocus handlers, this one acts only while initialized is False. Unless
    ''' Initialize is reset from outside, that means before InitializeGasSettingsPresenter has
    ''' finished.
    ''' </summary>
    Private Sub nudExpiratoryRelativeHumidity_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExpiratoryRelativeHumidity.Leave
        Try
            If initialized = False Then
                ' Hands the box to UpDownControlLeave with the expiratory relative-humidity
                ' NoofDecimals and DefaultValue. This needs IPreferenceObject to be set even
                ' though initialization has not completed.
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.NoofDecimals, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.DefaultValue)
            End If
        Catch excep As Common.GasFlowAnalyzerException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As Exception

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the expiratory Leave handler, using the GasSettingsField.VT305.RelativeHumidity
    ''' entry. nudRelativeHumidity_Leave handles the same event with the same call, so that call
    ''' runs twice per exit.
    ''' </summary>
    Private Sub nudVT305RelativeHumidity_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudVT305RelativeHumidity.Leave
        Try
            If initialized = False Then
                validateControlsClassObject.UpDownControlLeave(nudVT305RelativeHumidity, IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.NoofDecimals, IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.DefaultValue)
            End If
        Catch excep As Common.GasFlowAnalyzerException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As Exception

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' After initialization, every focus loss first resets Minimum and Maximum from the preference,
    ''' then applies UpDownControlLeave with NoofDecimals and DefaultValue. The order puts the
    ''' preference's range in place before the decimals and default are applied.
    ''' </summary>
    Private Sub nudExpiratoryRelativeHumidity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryRelativeHumidity.LostFocus
        Try
            If initialized Then
                'As not returning the alue.setvalue is null.  bIt sets the property to min value of the range. Required to set
                'the property to defaultvalue, hence it's set by the object with the defaultvalue and the content of the update is reinitialised to the defaultvalue
                validateControlsClassObject.UpDownConfigure(nudExpiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.MinValue, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.MaxValue)
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.NoofDecimals, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.DefaultValue)
            End If

        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Same two calls for nudVT305RelativeHumidity. Its limits, decimals and default come from
    ''' GasSettingsField.VT305.RelativeHumidity rather than from the advanced gas settings.
    ''' </summary>
    Private Sub nudVT305RelativeHumidity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudVT305RelativeHumidity.LostFocus
        Try
            If initialized Then
                'As not returning the alue.setvalue is null.  bIt sets the property to min value of the range. Required to set
                'the property to defaultvalue, hence it's set by the object with the defaultvalue and the content of the update is reinitialised to the defaultvalue
                validateControlsClassObject.UpDownConfigure(nudVT305RelativeHumidity, IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.MinValue, IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.MaxValue)
                validateControlsClassObject.UpDownControlLeave(nudVT305RelativeHumidity, IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.NoofDecimals, IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.DefaultValue)
            End If

        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Fires on every Value change, including changes made by code and the direct calls from KeyUp.
    ''' Before initialization it does nothing. Afterwards, a preference view receives
    ''' SendChangeEvent and the box's range is left alone; without a view, UpDownConfigure reapplies
    ''' MinValue and MaxValue.
    ''' </summary>
    Private Sub nudExpiratoryRelativeHumidity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryRelativeHumidity.ValueChanged
        Try

            If initialized Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    ' Each call reloads the limits from the preference, so a change to MinValue or
                    ' MaxValue in the preference shows on the next edit without reopening the
                    ' dialog.
                    validateControlsClassObject.UpDownConfigure(nudExpiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.MinValue, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.MaxValue)
                End If
            End If

        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Handles the same event as nudRelativeHumidity_ValueChanged, so each change of
    ''' nudVT305RelativeHumidity runs both handlers with identical effect.
    ''' </summary>
    Private Sub nudVT305RelativeHumidity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudVT305RelativeHumidity.ValueChanged
        Try

            If initialized Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    validateControlsClassObject.UpDownConfigure(nudVT305RelativeHumidity, IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.MinValue, IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.MaxValue)
                End If
            End If

        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub

#End Region

#Region "Expiratory Temperature"
    ''' <summary>
    ''' Same selection as the other Enter handlers, for nudExpiratoryTemperature. Its KeyUp handler
    ''' also calls it when Value has reached Maximum.
    ''' </summary>
    Private Sub nudExpiratoryTemperature_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExpiratoryTemperature.Enter
        Try
            nudExpiratoryTemperature.Select(0, Len(nudExpiratoryTemperature.Value))
        Catch excep As Common.GasFlowAnalyzerException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As Exception

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the expiratory relative-humidity KeyUp, using nudExpiratoryTemperature and its
    ''' own ValueChanged and Enter handlers. The branch compares against the box's current Maximum,
    ''' which the last UpDownConfigure call set.
    ''' </summary>
    Private Sub nudExpiratoryTemperature_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudExpiratoryTemperature.KeyUp
        Try
            If initialized Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    'As the .Value for numericupdown is not accessible updatebinding doesn't work as expected. Thus when user inputs
                    'all the values .value is updated with the new value only after maximum create limit is reached. this until that happens 
                    If nudExpiratoryTemperature.Value < nudExpiratoryTemperature.Maximum Then
                        nudExpiratoryTemperature_ValueChanged(Nothing, Nothing)
                    Else
                        nudExpiratoryTemperature_Enter(nudExpiratoryTemperature, New EventArgs)
                    End If
                End If
            End If
        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryTemperature control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryTemperature control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryTemperature control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Unlike the relative-humidity Leave handlers, this one runs only after initialization and has
    ''' no Try block. An exception from UpDownControlLeave, or from a preference that is Nothing,
    ''' therefore propagates without being logged here.
    ''' </summary>
    Private Sub nudExpiratoryTemperature_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExpiratoryTemperature.Leave

        If initialized Then
            ' LostFocus repeats this call after first resetting the range, so on exit the value
            ' passes through UpDownControlLeave twice.
            validateControlsClassObject.UpDownControlLeave(nudExpiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.NoofDecimals, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.DefaultValue)
        End If
    End Sub

    ''' <summary>
    ''' Same range-then-leave sequence as the other LostFocus handlers, with the expiratory
    ''' temperature limits, decimals and default.
    ''' </summary>
    Private Sub nudExpiratoryTemperature_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryTemperature.LostFocus
        Try
            If initialized Then
                'As not returning the alue.setvalue is null.  bIt sets the property to min value of the range. Required to set
                'the property to defaultvalue, hence it's set by the object with the defaultvalue and the content of the update is reinitialised to the defaultvalue
                validateControlsClassObject.UpDownConfigure(nudExpiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.MinValue, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.MaxValue)
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.NoofDecimals, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.DefaultValue)
            End If

        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryTemperature control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryTemperature control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryTemperature control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub


    ''' <summary>
    ''' Before initialization nothing happens. Afterwards it either sends SendChangeEvent or resets
    ''' the range from the expiratory temperature MinValue and MaxValue.
    ''' </summary>
    Private Sub nudExpiratoryTemperature_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExpiratoryTemperature.ValueChanged
        Try
            If initialized Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    validateControlsClassObject.UpDownConfigure(nudExpiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.MinValue, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.MaxValue)
                End If
            End If
        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try
    End Sub
#End Region

#Region "Inspiratory Relative Humidity"

    ''' <summary>
    ''' Text selection for nudInspiratoryRelativeHumidity, also reused by its KeyUp handler once
    ''' Maximum is reached.
    ''' </summary>
    Private Sub nudInspiratoryRelativeHumidity_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInspiratoryRelativeHumidity.Enter
        Try
            nudInspiratoryRelativeHumidity.Select(0, Len(nudInspiratoryRelativeHumidity.Value))
        Catch excep As Common.GasFlowAnalyzerException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As Exception

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same KeyUp flow for the inspiratory relative humidity. The inspiratory boxes have no Leave
    ''' handler, so LostFocus is the only exit-time processing they receive.
    ''' </summary>
    Private Sub nudInspiratoryRelativeHumidity_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudInspiratoryRelativeHumidity.KeyUp
        Try
            If initialized Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    'As the .Value for numericupdown is not accessible updatebinding doesn't work as expected. Thus when user inputs
                    'all the values .value is updated with the new value only after maximum create limit is reached. this until that happens 
                    If nudInspiratoryRelativeHumidity.Value < nudInspiratoryRelativeHumidity.Maximum Then
                        nudInspiratoryRelativeHumidity_ValueChanged(Nothing, Nothing)
                    Else
                        nudInspiratoryRelativeHumidity_Enter(nudInspiratoryRelativeHumidity, New EventArgs)
                    End If
                End If
            End If
        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the InspiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the InspiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the InspiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub
    ''' <summary>
    ''' Resets the inspiratory relative-humidity range, then applies its decimals and default, only
    ''' after initialization.
    ''' </summary>
    Private Sub nudInspiratoryRelativeHumidity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryRelativeHumidity.LostFocus
        Try
            If initialized Then
                'As not returning the alue.setvalue is null.  bIt sets the property to min value of the range. Required to set
                'the property to defaultvalue, hence it's set by the object with the defaultvalue and the content of the update is reinitialised to the defaultvalue
                validateControlsClassObject.UpDownConfigure(nudInspiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.MinValue, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.MaxValue)
                validateControlsClassObject.UpDownControlLeave(nudInspiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.NoofDecimals, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.DefaultValue)
            End If

        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the InspiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the InspiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the InspiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Either notifies the preference view or reapplies the inspiratory relative-humidity limits.
    ''' Nothing happens before initialization.
    ''' </summary>
    Private Sub nudInspiratoryRelativeHumidity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryRelativeHumidity.ValueChanged
        Try

            If initialized Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    validateControlsClassObject.UpDownConfigure(nudInspiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.MinValue, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.MaxValue)
                End If


            End If
        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub

#End Region

#Region "Inspiratory Temperature"

    ''' <summary>
    ''' Text selection for nudInspiratoryTemperature. Its KeyUp handler reuses it at Maximum.
    ''' </summary>
    Private Sub nudInspiratoryTemperature_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInspiratoryTemperature.Enter
        Try
            nudInspiratoryTemperature.Select(0, Len(nudInspiratoryTemperature.Value))
        Catch excep As Common.GasFlowAnalyzerException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As Exception

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same KeyUp flow as the other boxes, routed to the inspiratory temperature handlers.
    ''' </summary>
    Private Sub nudInspiratoryTemperature_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudInspiratoryTemperature.KeyUp
        Try
            If initialized Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    'As the .Value for numericupdown is not accessible updatebinding doesn't work as expected. Thus when user inputs
                    'all the values .value is updated with the new value only after maximum create limit is reached. this until that happens 
                    If nudInspiratoryTemperature.Value < nudInspiratoryTemperature.Maximum Then
                        nudInspiratoryTemperature_ValueChanged(Nothing, Nothing)
                    Else
                        nudInspiratoryTemperature_Enter(nudInspiratoryTemperature, New EventArgs)
                    End If
                End If
            End If
        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the InspiratoryTemperature control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the InspiratoryTemperature control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the InspiratoryTemperature control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Range first, then decimals and default, from the InspiratoryTemperature entry of the
    ''' advanced gas settings.
    ''' </summary>
    Private Sub nudInspiratoryTemperature_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryTemperature.LostFocus
        Try
            If initialized Then
                'As not returning the alue.setvalue is null.  bIt sets the property to min value of the range. Required to set
                'the property to defaultvalue, hence it's set by the object with the defaultvalue and the content of the update is reinitialised to the defaultvalue
                validateControlsClassObject.UpDownConfigure(nudInspiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.MinValue, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.MaxValue)
                validateControlsClassObject.UpDownControlLeave(nudInspiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.NoofDecimals, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.DefaultValue)
            End If

        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the InspiratoryTemperature control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the InspiratoryTemperature control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the InspiratoryTemperature control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Either notifies the preference view or reapplies the inspiratory temperature limits. Nothing
    ''' happens before initialization.
    ''' </summary>
    Private Sub nudInspiratoryTemperature_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudInspiratoryTemperature.ValueChanged
        Try
            If initialized Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    validateControlsClassObject.UpDownConfigure(nudInspiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.MinValue, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.MaxValue)
                End If


            End If
        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub
#End Region

#End Region


    Private Sub btn_Ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Ok.Click
        ' Copies the five box values into the preference's SetValue fields. The correction mode is
        ' not written here; this form only reads it at initialization and restores it on Cancel.
        ' Any exception is logged and rethrown before Close, so the dialog stays open with the
        ' earlier assignments already made.
        Try
            'updating the gassettings values
            IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue = nudExpiratoryRelativeHumidity.Value
            IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.SetValue = nudExpiratoryTemperature.Value
            IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue = nudInspiratoryRelativeHumidity.Value
            IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.SetValue = nudInspiratoryTemperature.Value
            IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.SetValue = nudVT305RelativeHumidity.Value

            ' The form is closed before okClickHandle is raised. Subscribers therefore run after
            ' the dialog is gone, but with the preference already updated.
            Me.Close()
            Me.Refresh()
            RaiseEvent okClickHandle()

        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while sending the control's value to DataService Class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while sending the control's value to DataService Class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while sending the control's value to DataService Class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Delegate Sub AssignVT305CorrectionModeEventHandler(ByVal correctionmode As String)
    Public Event AssignVT305CorrectionMode As AssignVT305CorrectionModeEventHandler

    ''' <summary>
    ''' Within this class, only btn_Ok_Click raises it, after the preference holds the new values;
    ''' Cancel raises nothing.
    ''' </summary>
    Delegate Sub okClickHandleEventHandler()
    Public Event okClickHandle As okClickHandleEventHandler

    Private Sub frmGasSettings_AssignVT305CorrectionMode(ByVal correctionmode As String) Handles Me.AssignVT305CorrectionMode

    End Sub

    ''' <summary>
    ''' This method is used for enabling the Gas Settings form based on the device configuration
    ''' </summary>
    ''' <param name="blnVTPlus"></param>
    ''' <param name="blnVTMobile"></param>
    ''' <param name="blnVT305"></param>
    ''' <remarks></remarks>
    Private Sub EnableGasSettingsUsercontrol(ByVal blnVTPlus As Boolean, ByVal blnVTMobile As Boolean, ByVal blnVT305 As Boolean)
        'Setting default value of the vt305 nupdown 
        nudVT305RelativeHumidity.Increment = 10
        ' ReadOnly on a NumericUpDown stops typing but leaves the up and down buttons working, so
        ' the box still changes in steps of the Increment of 10 set above.
        nudVT305RelativeHumidity.ReadOnly = True
        ' Keeps the read-only box white instead of showing the read-only background colour.
        nudVT305RelativeHumidity.BackColor = Color.White

        ' Exactly one True flag selects one of the three specific layouts. Any other combination,
        ' including all False or more than one True, falls to the final branch that enables
        ' everything. Example: (True, True, False) skips all three specific branches and enables
        ' every group.
        If (blnVTPlus = True And blnVTMobile = False And blnVT305 = False) Then
            ' Only the expiratory, inspiratory and correction-mode controls are usable; gbVT305 is
            ' disabled.
            gbExpiratoryGasSettings.Enabled = blnVTPlus
            gbInspiratoryGasSettings.Enabled = blnVTPlus
            gbVT305.Enabled = Not blnVTPlus

            CorrectionModeViewControl.Enabled = blnVTPlus

            ' Replaces the designer text by the translated two-line message.
            lblVT305GasSettingsText.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21012::Correction mode/Standard can be seen or selected on VT305 device ") + ControlChars.NewLine + commonClassObject.LanguageSet.Translate("VTPlus", "21013::from its settings menu or config tool")


        ElseIf (blnVTPlus = False And blnVTMobile = True And blnVT305 = False) Then

            ' Only CorrectionModeViewControl stays enabled; all three group boxes are disabled.
            CorrectionModeViewControl.Enabled = blnVTMobile
            gbExpiratoryGasSettings.Enabled = Not blnVTMobile
            gbInspiratoryGasSettings.Enabled = Not blnVTMobile
            gbVT305.Enabled = Not blnVTMobile

            lblVT305GasSettingsText.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21012::Correction mode/Standard can be seen or selected on VT305 device ") + ControlChars.NewLine + commonClassObject.LanguageSet.Translate("VTPlus", "21013::from its settings menu or config tool")
        ElseIf (blnVTPlus = False And blnVTMobile = False And blnVT305 = True) Then

            ' Only gbVT305 is enabled. Unlike the other branches, this one leaves
            ' lblVT305GasSettingsText untouched.
            gbVT305.Enabled = blnVT305
            CorrectionModeViewControl.Enabled = Not blnVT305
            gbExpiratoryGasSettings.Enabled = Not blnVT305
            gbInspiratoryGasSettings.Enabled = Not blnVT305


        Else   'configurationtype.OTHERS
            ' Everything is enabled, including lblVT305GasSettingsText, whose Enabled state no
            ' other branch changes.
            gbExpiratoryGasSettings.Enabled = True
            gbInspiratoryGasSettings.Enabled = True
            gbVT305.Enabled = True
            CorrectionModeViewControl.Enabled = True
            lblVT305GasSettingsText.Enabled = True
            lblVT305GasSettingsText.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21012::Correction mode/Standard can be seen or selected on VT305 device ") + ControlChars.NewLine + commonClassObject.LanguageSet.Translate("VTPlus", "21013::from its settings menu or config tool")


        End If

    End Sub

    ''' <summary>
    ''' Load decides which groups are enabled. If none of the four conditions matches,
    ''' EnableGasSettingsUsercontrol is not called and the designer state stays. Example:
    ''' testGasSetting is False while one of the GasSetting flags is True.
    ''' </summary>
    Private Sub frmGasSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Comparisons are evaluated left to right, so each (flag = False) = True is the same as
        ' flag = False. The test therefore needs testGasSetting and all three GasSetting flags of
        ' TestGuideScreen to be False. The call then receives (False, False, False), which reaches
        ' the final branch and enables every group.
        If TestGuideScreen.testGasSetting = False = True And TestGuideScreen.GasSettingVT305 = False = True And TestGuideScreen.GasSettingVTMobile = False = True And TestGuideScreen.GasSettingVTPlus = False = True Then
            EnableGasSettingsUsercontrol(TestGuideScreen.GasSettingVTPlus, TestGuideScreen.GasSettingVTMobile, TestGuideScreen.GasSettingVT305)
        ElseIf TestGuideScreen.testGasSetting = True And DeviceAccess.DeviceConfiguration.bVTMobile = True Then
            ' The DeviceAccess flags are checked in the order VTMobile, VT305, VTPlus, and the
            ' first True one wins. The branch is chosen by
            ' DeviceAccess.DeviceConfiguration.bVTMobile, but the argument passed is this form's
            ' shared bVTMobile. If that field is False, the call becomes (False, False, False) and
            ' every group is enabled.
            EnableGasSettingsUsercontrol(False, bVTMobile, False)
        ElseIf TestGuideScreen.testGasSetting = True And DeviceAccess.DeviceConfiguration.bVT305 = True Then
            ' The VT305-only branch of EnableGasSettingsUsercontrol leaves the label text alone,
            ' so the translated text is set here first. Otherwise the untranslated designer text
            ' would show.
            lblVT305GasSettingsText.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21012::Correction mode/Standard can be seen or selected on VT305 device ") + ControlChars.NewLine + commonClassObject.LanguageSet.Translate("VTPlus", "21013::from its settings menu or config tool")
            ' Passes the form's shared bVT305. If that field is False, the call reaches the final
            ' branch instead, which enables everything and sets the same label text again.
            EnableGasSettingsUsercontrol(False, False, bVT305)
        ElseIf TestGuideScreen.testGasSetting = True And DeviceAccess.DeviceConfiguration.bVTPlus = True Then
            ' Reached only when neither the VTMobile nor the VT305 device flag is True. The form's
            ' shared bVTPlus decides between the VTPlus-only layout and the enable-everything
            ' branch.
            EnableGasSettingsUsercontrol(bVTPlus, False, False)
        End If
    End Sub

#Region "LeftVentilationModeReadOnly_Enable"
    ''' <summary>
    ''' The four handlers in this region are bound to the same nudVT305RelativeHumidity events as
    ''' the VT305 handlers in the NumericUpDown region. They repeat that work, so both sets run for
    ''' each event.
    ''' </summary>
    Private Sub nudRelativeHumidity_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudVT305RelativeHumidity.Enter
        Try
            nudVT305RelativeHumidity.Select(0, Len(nudVT305RelativeHumidity.Value))
        Catch excep As Common.GasFlowAnalyzerException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As Exception

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same KeyUp flow, routed to the handlers of this region. With a preference view set,
    ''' SendChangeEvent is raised once here and once in nudVT305RelativeHumidity_KeyUp.
    ''' </summary>
    Private Sub nudRelativeHumidity_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudVT305RelativeHumidity.KeyUp
        Try
            If initialized Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    'As the .Value for numericupdown is not accessible updatebinding doesn't work as expected. Thus when user inputs
                    'all the values .value is updated with the new value only after maximum create limit is reached. this until that happens 

                    If nudVT305RelativeHumidity.Value < nudVT305RelativeHumidity.Maximum Then
                        ' Calls this region's ValueChanged handler, which applies the same VT305
                        ' limits as nudVT305RelativeHumidity_ValueChanged.
                        nudRelativeHumidity_ValueChanged(Nothing, Nothing)
                    Else
                        nudRelativeHumidity_Enter(nudVT305RelativeHumidity, New EventArgs)
                    End If
                End If
            End If
        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' Same pre-initialization UpDownControlLeave call as nudVT305RelativeHumidity_Leave, with the
    ''' VT305 RelativeHumidity decimals and default.
    ''' </summary>
    Private Sub nudRelativeHumidity_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudVT305RelativeHumidity.Leave
        Try
            If initialized = False Then
                validateControlsClassObject.UpDownControlLeave(nudVT305RelativeHumidity, IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.NoofDecimals, IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.DefaultValue)
            End If
        Catch excep As Common.GasFlowAnalyzerException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As System.Runtime.InteropServices.COMException

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        Catch excep As Exception

            LogError("Exception when executing event.", excep.StackTrace(), 1)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Second ValueChanged path for nudVT305RelativeHumidity. After initialization it either
    ''' notifies the preference view or reapplies the VT305 limits.
    ''' </summary>
    Private Sub nudRelativeHumidity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudVT305RelativeHumidity.ValueChanged
        Try
            If initialized Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    validateControlsClassObject.UpDownConfigure(nudVT305RelativeHumidity, IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.MinValue, IPreferenceObject.GasSettingsField.VT305.RelativeHumidity.MaxValue)
                End If


            End If
        Catch excep As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As System.Runtime.InteropServices.COMException

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        Catch excep As Exception

            Common.LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + excep.StackTrace, Common.EnumMessageType.Error)
            Throw

        End Try
    End Sub
#End Region

End Class

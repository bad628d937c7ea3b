' Provides the screen for editing inspiratory and expiratory gas settings: temperature and
' relative humidity in up-down controls, viscosity and molecular weight in text boxes, all backed
' by the fields under IPreference.AdvanceGasSettingsField. The expected call order is: construct
' the view, call InitializeAdvancedPresenter, then call LoadGasControl with a preference, which
' hands that preference to the presenter. Event handlers stay inert until Initialize is set to
' True. After that, each edit is either reported to a hosting PreferenceView through
' SendChangeEvent or written straight into the preference, and losing focus validates the control
' against the field's limits and writes it back. Every failure is logged with a timestamp and
' stack trace and then rethrown.
Imports Common
Imports PlugInPresenter
Imports PlugInDTO
Imports System.Globalization

''' <summary>
''' Each label, group box, text box and up-down control is exposed through IAdvancedView as a plain
''' String or Double. A caller holding only the interface can therefore fill and read the screen
''' without knowing the control types. The private handlers below keep the controls and the
''' preference object in step.
''' </summary>
Public Class AdvanceView
    Implements IAdvancedView
#Region "Declaration"
    ''' <summary>
    ''' Acts as the gate for the KeyPress, KeyUp, Leave, LostFocus, TextChanged and ValueChanged
    ''' handlers. While it is False they do nothing, so values put into the controls are neither
    ''' stored in the preference nor reported as changes. The Enter handlers and SaveValue do not
    ''' check it.
    ''' </summary>
    Private initialized As Boolean
    ''' <summary>
    ''' This is created only in InitializeAdvancedPresenter, and LoadGasControl calls through it
    ''' without a null check, so the presenter must exist before any load.
    ''' </summary>
    Private advancePresenterObject As AdvanceGasPresenter
    ''' <summary>
    ''' Every gated handler reads MinValue, MaxValue, NoofDecimals, DefaultValue and SetValue from
    ''' this object's gas settings. It must be assigned before Initialize is set to True, or the
    ''' first handled event fails on a null reference.
    ''' </summary>
    Private IPreferenceObject As IPreference
    Private IPreferenceViewObject As IPreferenceView
    ''' <summary>
    ''' When this is not Nothing, most change handlers only notify it through SendChangeEvent and
    ''' leave the preference untouched. When it is Nothing, they write the new value into the
    ''' preference themselves.
    ''' </summary>
    Private preferenceViewObject As PreferenceView
    ''' <summary>
    ''' One validator instance is shared by every handler in the view, and it is created together
    ''' with the view.
    ''' </summary>
    Private validateControlsClassObject As ValidateControlsClass = New ValidateControlsClass()
    Private isInspiratoryViscosity As Boolean
    ''' <summary>
    ''' isInspiratoryMolecularWeight, isExpiratoryViscosity and isExpiratoryMolecularWeight become
    ''' True when the matching text box loses focus while initialized. Nothing in this class sets
    ''' them back to False.
    ''' </summary>
    Private isInspiratoryMolecularWeight As Boolean
    Private isExpiratoryViscosity As Boolean
    Private isExpiratoryMolecularWeight As Boolean
    ''' <summary>
    ''' Starts True and becomes False on the first LoadGasControl call. The gas calculator receives
    ''' it as WriteToXmlRequired, so a calculator opened before any load gets True and one opened
    ''' afterwards gets False.
    ''' </summary>
    Private writeXml As Boolean = True
#End Region

#Region "Properties"
    ''' <summary>
    ''' This is the same field that LoadGasControl assigns, so setting it here swaps the preference
    ''' that every handler reads from and writes to.
    ''' </summary>
    Public Property PreferenceObject() As IPreference Implements IAdvancedView.PreferenceObject
        Get
            Return Me.IPreferenceObject
        End Get
        Set(value As IPreference)
            IPreferenceObject = value
        End Set
    End Property

    ''' <summary>
    ''' The setter converts with CType, so any object other than a PreferenceView (or Nothing)
    ''' raises InvalidCastException. Assigning Nothing switches the handlers back to writing
    ''' directly into the preference.
    ''' </summary>
    Public Property PreferenceView() As Object Implements IAdvancedView.PreferenceView
        Get
            Return preferenceViewObject
        End Get
        Set(value As Object)
            Me.preferenceViewObject = CType(value, PreferenceView)
        End Set
    End Property

    ''' <summary>
    ''' This only wraps the initialized flag. No code in this class sets the flag, so the caller
    ''' must switch it on, normally after the controls have been loaded.
    ''' </summary>
    Public Property Initialize() As Boolean Implements IAdvancedView.Initialize
        Get
            Return initialized
        End Get
        Set(value As Boolean)
            initialized = value
        End Set
    End Property
  
    ''' <summary>
    ''' The write-only label and caption properties simply assign Text. They do not touch the
    ''' preference or trigger any handler logic.
    ''' </summary>
    Public WriteOnly Property ExpiratoryMolecularWeightLabel() As String Implements IAdvancedView.ExpiratoryMolecularWeightLabel
        Set(value As String)
            lblExpiratoryMolecularWeight.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Text box properties pass strings through unparsed. Checking against the field limits happens
    ''' only in the KeyPress and LostFocus handlers, so a value set here is stored as given.
    ''' </summary>
    Public Property ExpiratoryMolecularWeightTextBox() As String Implements IAdvancedView.ExpiratoryMolecularWeightTextBox
        Get
            Return txtExpiratoryMolecularWeight.Text
        End Get
        Set(value As String)
            txtExpiratoryMolecularWeight.Text = value
        End Set
    End Property

    Public WriteOnly Property ExpiratoryRelativeHumidityLabel() As String Implements IAdvancedView.ExpiratoryRelativeHumidityLabel
        Set(value As String)
            lblExpiratoryRelativeHumidity.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The getter converts the control's Decimal to Double, and the setter converts back with CDec.
    ''' Setting a value outside the control's Minimum..Maximum makes NumericUpDown throw
    ''' ArgumentOutOfRangeException. For example, with Maximum 100, assigning 120 fails instead of
    ''' clamping.
    ''' </summary>
    Public Property ExpiratoryRelativeHumidityNumericUpDown() As Double Implements IAdvancedView.ExpiratoryRelativeHumidityNumericUpDown
        Get
            Return Convert.ToDouble(nudExpiratoryRelativeHumidity.Value)
        End Get
        Set(value As Double)
            nudExpiratoryRelativeHumidity.Value = CDec(value)
        End Set
    End Property

    Public WriteOnly Property ExpiratoryTemperatureLabel() As String Implements IAdvancedView.ExpiratoryTemperatureLabel
        Set(value As String)
            lblExpiratoryTemperature.Text = value
        End Set
    End Property

    ''' <summary>
    ''' This follows the same Decimal/Double conversion and range rule as the humidity property
    ''' above. Note that assigning here raises ValueChanged, and that handler does real work once
    ''' initialized is True.
    ''' </summary>
    Public Property ExpiratoryTemperatureNumericUpDown() As Double Implements IAdvancedView.ExpiratoryTemperatureNumericUpDown
        Get
            Return Convert.ToDouble(nudExpiratoryTemperature.Value)
        End Get
        Set(value As Double)
            nudExpiratoryTemperature.Value = CDec(value)
        End Set
    End Property

    Public WriteOnly Property ExpiratoryViscosityLabel() As String Implements IAdvancedView.ExpiratoryViscosityLabel
        Set(value As String)
            lblExpiratoryViscosity.Text = value
        End Set
    End Property

    Public Property ExpiratoryViscosityTextBox() As String Implements IAdvancedView.ExpiratoryViscosityTextBox
        Get
            Return txtExpiratoryViscosity.Text
        End Get
        Set(value As String)
            txtExpiratoryViscosity.Text = value
        End Set
    End Property

    Public WriteOnly Property InspiratoryMolecularLabel() As String Implements IAdvancedView.InspiratoryMolecularLabel
        Set(value As String)            
            lblInspiratoryMolecularWeight.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The inspiratory molecular weight text is also written into the preference by its TextChanged
    ''' handler whenever the view is initialized, including when this setter changes it.
    ''' </summary>
    Public Property InspiratoryMolecularWeightTextBox() As String Implements IAdvancedView.InspiratoryMolecularWeightTextBox
        Get
            Return txtInspiratoryMolecularWeight.Text
        End Get
        Set(value As String)
            txtInspiratoryMolecularWeight.Text = value
        End Set
    End Property

    Public WriteOnly Property InspiratoryRelativeHumidityLabel() As String Implements IAdvancedView.InspiratoryRelativeHumidityLabel
        Set(value As String)
            lblInspiratoryHumidity.Text = value
        End Set
    End Property

    Public Property InspiratoryRelativeHumidityNumericUpDown() As Double Implements IAdvancedView.InspiratoryRelativeHumidityNumericUpDown
        Get
            Return Convert.ToDouble(nudInspiratoryRelativeHumidity.Value)
        End Get
        Set(value As Double)
            nudInspiratoryRelativeHumidity.Value = CDec(value)
        End Set
    End Property

    Public WriteOnly Property InspiratoryTemperatureLabel() As String Implements IAdvancedView.InspiratoryTemperatureLabel
        Set(value As String)
            lblInspiratoryTemperature.Text = value
        End Set
    End Property

    Public Property InspiratoryTemperatureNumericUpDown() As Double Implements IAdvancedView.InspiratoryTemperatureNumericUpDown
        Get
            Return Convert.ToDouble(nudInspiratoryTemperature.Value)
        End Get
        Set(value As Double)
            nudInspiratoryTemperature.Value = CDec(value)
        End Set
    End Property

    Public WriteOnly Property InspiratoryViscosityLabel() As String Implements IAdvancedView.InspiratoryViscosityLabel
        Set(value As String)
            lblInspiratoryViscosity.Text = value
        End Set
    End Property

    Public Property InspiratoryViscosityTextBox() As String Implements IAdvancedView.InspiratoryViscosityTextBox
        Get
            Return txtInspiratoryViscosity.Text
        End Get
        Set(value As String)
            txtInspiratoryViscosity.Text = value
        End Set
    End Property

    ''' <summary>
    ''' This sets the caption of the button that opens the gas calculator dialog.
    ''' </summary>
    Public WriteOnly Property GasCalculatorButtonText() As String Implements IAdvancedView.GasCalculatorButtonText
        Set(value As String)
            btnGasCalculator.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The group box captions set by this and the next property are re-styled by Changefont, which
    ''' LoadGasControl calls each time.
    ''' </summary>
    Public WriteOnly Property ExpiratoryGasSettingsName() As String Implements IAdvancedView.ExpiratoryGasSettingsName
        Set(value As String)
            gbExpiratoryGasSettings.Text = value
        End Set
    End Property

    Public WriteOnly Property InspiratoryGasSettingsName() As String Implements IAdvancedView.InspiratoryGasSettingsName
        Set(value As String)
            gbInspiratoryGasSettings.Text = value
        End Set
    End Property
#End Region

#Region "General Method"
    ''' <summary>
    ''' If InitializeComponent fails, the error is logged and rethrown, so construction itself fails
    ''' and no half-built view is returned.
    ''' </summary>
    Sub New()
        ' All catch blocks in this class follow one pattern: log, then use a bare Throw, which
        ' keeps the original stack trace. The three exception types receive identical handling.
        Try
            InitializeComponent()
        Catch ex As GasFlowAnalyzerException
            ' The message, the current-culture timestamp and the stack trace are joined with no
            ' space after the period. In a VB string, "\n" is the two characters backslash and n,
            ' not a line break, so the trace follows on the same line.
            LogMessages(Me, "Exception while initialising the controls." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while initialising the controls." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while initialising the controls." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This instantiates the advance controller when the IAdvanceView is loaded
    ''' </summary>
    Public Sub InitializeAdvancedPresenter()
        Try
            ' The presenter is given this view itself. Call this before LoadGasControl, since
            ' loading depends on the presenter existing.
            advancePresenterObject = New AdvanceGasPresenter(Me)
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while initialising the controls." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while initialising the controls." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while initialising the controls." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This loads all the controls in the Advance Gas Setting Screen
    ''' </summary>
    Public Sub LoadGasControl(ByVal objPreference As IPreference)
        ' From here on, any gas calculator opened from this view is told not to write XML.
        writeXml = False
        ' Fonts are reapplied on every load, before the presenter fills the controls.
        Changefont()
        ' The preference is stored before LoadControls so that any handler fired by the
        ' presenter's updates already reads the new preference rather than the previous one.
        Me.IPreferenceObject = objPreference
        ' This throws NullReferenceException if InitializeAdvancedPresenter was never called.
        advancePresenterObject.LoadControls(Me.IPreferenceObject)
    End Sub

    ''' <summary>
    ''' This handler is not gated by initialized. It selects the displayed text from its start, so
    ''' typing replaces the old value. The KeyUp handler also calls it directly.
    ''' </summary>
    Private Sub nudInspiratoryTemperature_Enter(sender As Object, e As EventArgs) Handles nudInspiratoryTemperature.Enter
        Try
            nudInspiratoryTemperature.Select(0, Len(nudInspiratoryTemperature.Value))
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' After each key release, the handler takes one of three paths. With a host view attached, it
    ''' only notifies the host. Otherwise, if the value is below Maximum, it runs the ValueChanged
    ''' logic directly. If the value is at Maximum, it reselects the text. For example, with Maximum
    ''' 40, a value of 38 is stored through ValueChanged, while 40 only reselects.
    ''' </summary>
    Private Sub nudInspiratoryTemperature_KeyUp(sender As Object, e As KeyEventArgs) Handles nudInspiratoryTemperature.KeyUp
        Try
            If (initialized) Then
                If (preferenceViewObject IsNot Nothing) Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    If (Me.nudInspiratoryTemperature.Value < nudInspiratoryTemperature.Maximum) Then
                        ' The ValueChanged handler reads neither sender nor e, so passing Nothing
                        ' is enough to run its range-and-store logic.
                        nudInspiratoryTemperature_ValueChanged(Nothing, Nothing)
                    Else
                        ' For a case when same value is entered in the textbox, the Valuechanged event does not fire
                        ' so we are now firing the Enter event to select the text
                        Me.nudInspiratoryTemperature_Enter(nudInspiratoryTemperature, New EventArgs)
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the InspiratoryTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the InspiratoryTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the InspiratoryTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' The order matters. First the control's range is set from MinValue and MaxValue. Then leave
    ''' processing is applied with NoofDecimals and DefaultValue. Only after that is Value read, so
    ''' the stored value reflects anything those two calls changed.
    ''' </summary>
    Private Sub nudInspiratoryTemperature_LostFocus(sender As Object, e As EventArgs) Handles nudInspiratoryTemperature.LostFocus
        Try
            If (Me.initialized) Then
                Me.validateControlsClassObject.UpDownConfigure(Me.nudInspiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.MinValue,
                                                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.MaxValue)
                Me.validateControlsClassObject.UpDownControlLeave(Me.nudInspiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.NoofDecimals,
                                                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.DefaultValue)
                ' Convert.ToByte rounds a Decimal to the nearest whole number, with ties going to
                ' the even number: 36.5 becomes 36 and 37.5 becomes 38. A value below 0 or above
                ' 255 raises OverflowException, which is logged and rethrown.
                IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.SetValue = Convert.ToByte(nudInspiratoryTemperature.Value)
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the InspiratoryTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the InspiratoryTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the InspiratoryTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Filtering of typed characters is handed entirely to the shared validator. The validator
    ''' receives the live event args, so anything it sets on them applies before the character
    ''' reaches the box.
    ''' </summary>
    Private Sub txtInspiratoryViscosity_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInspiratoryViscosity.KeyPress
        Try
            If (initialized) Then
                validateControlsClassObject.TextControlKeyPress(txtInspiratoryViscosity, e)
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the InspiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the InspiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the InspiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' A single call gives the validator the field's minimum, maximum, decimals and default. The
    ''' text is written back only afterwards, so the preference stores whatever the box holds once
    ''' validation is done, not the raw typed text.
    ''' </summary>
    Private Sub txtInspiratoryViscosity_LostFocus(sender As Object, e As EventArgs) Handles txtInspiratoryViscosity.LostFocus
        Try
            If (Me.initialized) Then
                Me.validateControlsClassObject.TextControlLeave(Me.txtInspiratoryViscosity, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.MinValue,
                                                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.MaxValue,
                                                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.NoofDecimals,
                                                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.DefaultValue)
                IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.SetValue = txtInspiratoryViscosity.Text
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the InspiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the InspiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the InspiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This fires on every character change. In host mode, nothing is stored here, and the value
    ''' reaches the preference on LostFocus or SaveValue. In direct mode, the raw, not yet validated
    ''' text is stored at once.
    ''' </summary>
    Private Sub txtInspiratoryViscosity_TextChanged(sender As Object, e As EventArgs) Handles txtInspiratoryViscosity.TextChanged
        Try
            If (initialized) Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.SetValue = txtInspiratoryViscosity.Text
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the InspiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the InspiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the InspiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub txtInspiratoryMolecularWeight_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInspiratoryMolecularWeight.KeyPress
        Try
            If (initialized) Then
                validateControlsClassObject.TextControlKeyPress(txtInspiratoryMolecularWeight, e)
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the InspiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the InspiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the InspiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Private Sub txtInspiratoryMolecularWeight_LostFocus(sender As Object, e As EventArgs) Handles txtInspiratoryMolecularWeight.LostFocus
        Try
            If (Me.initialized) Then
                Me.isInspiratoryMolecularWeight = True
                Me.validateControlsClassObject.TextControlLeave(Me.txtInspiratoryMolecularWeight, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.MinValue,
                                                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.MaxValue,
                                                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.NoofDecimals,
                                                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.DefaultValue)
                IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.SetValue = txtInspiratoryMolecularWeight.Text
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the InspiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the InspiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the InspiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other text handlers, this one always stores the text first and then also notifies
    ''' the host if there is one. In host mode, the preference therefore already holds partial input
    ''' such as "2" while the user is still typing "28.9".
    ''' </summary>
    Private Sub txtInspiratoryMolecularWeight_TextChanged(sender As Object, e As EventArgs) Handles txtInspiratoryMolecularWeight.TextChanged
        Try
            If (Me.initialized) Then
                IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.SetValue = txtInspiratoryMolecularWeight.Text

                If (preferenceViewObject IsNot Nothing) Then
                    preferenceViewObject.SendChangeEvent()
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the InspiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the InspiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the InspiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This is not gated by initialized. Selecting from position zero lets the next keystroke
    ''' overwrite the shown humidity.
    ''' </summary>
    Private Sub nudInspiratoryRelativeHumidity_Enter(sender As Object, e As EventArgs) Handles nudInspiratoryRelativeHumidity.Enter
        Try
            nudInspiratoryRelativeHumidity.Select(0, Len(nudInspiratoryRelativeHumidity.Value))
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This uses the same three-way choice as the inspiratory temperature KeyUp. Only a value
    ''' strictly below Maximum goes through the ValueChanged logic, and a value at Maximum just
    ''' reselects the text.
    ''' </summary>
    Private Sub nudInspiratoryRelativeHumidity_KeyUp(sender As Object, e As KeyEventArgs) Handles nudInspiratoryRelativeHumidity.KeyUp
        Try
            If (initialized) Then
                If (preferenceViewObject IsNot Nothing) Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    If (Me.nudInspiratoryRelativeHumidity.Value < Me.nudInspiratoryRelativeHumidity.Maximum) Then
                        nudInspiratoryRelativeHumidity_ValueChanged(Nothing, Nothing)
                    Else
                        ' For a case when same value is entered in the textbox, the Valuechanged event does not fire
                        ' so we are now firing the Enter event to select the text
                        nudInspiratoryRelativeHumidity_Enter(nudInspiratoryRelativeHumidity, New EventArgs)
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the InspiratoryRelativeHumidity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the InspiratoryRelativeHumidity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the InspiratoryRelativeHumidity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Humidity is stored as a Byte after range configuration and leave processing. Fractions are
    ''' rounded to the nearest value with ties to even, so 44.5 is stored as 44 and 45.5 as 46.
    ''' </summary>
    Private Sub nudInspiratoryRelativeHumidity_LostFocus(sender As Object, e As EventArgs) Handles nudInspiratoryRelativeHumidity.LostFocus
        Try
            If (Me.initialized) Then
                Me.validateControlsClassObject.UpDownConfigure(Me.nudInspiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.MinValue,
                                                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.MaxValue)
                Me.validateControlsClassObject.UpDownControlLeave(Me.nudInspiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.NoofDecimals,
                                                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.DefaultValue)
                IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue = Convert.ToByte(nudInspiratoryRelativeHumidity.Value)
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the InspiratoryRelativeHumidity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the InspiratoryRelativeHumidity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the InspiratoryRelativeHumidity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This performs the same select-all-on-entry step for the expiratory temperature. It also runs
    ''' when KeyUp finds the value at Maximum.
    ''' </summary>
    Private Sub nudExpiratoryTemperature_Enter(sender As Object, e As EventArgs) Handles nudExpiratoryTemperature.Enter
        Try
            nudExpiratoryTemperature.Select(0, Len(Me.nudExpiratoryTemperature.Value))
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' When no host view is attached, values below Maximum are stored through
    ''' nudExpiratoryTemperature_ValueChanged, and a value at Maximum only reselects the text.
    ''' </summary>
    Private Sub nudExpiratoryTemperature_KeyUp(sender As Object, e As KeyEventArgs) Handles nudExpiratoryTemperature.KeyUp
        Try
            If (initialized) Then
                If (preferenceViewObject IsNot Nothing) Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    If (Me.nudExpiratoryTemperature.Value < Me.nudExpiratoryTemperature.Maximum) Then
                        nudExpiratoryTemperature_ValueChanged(Nothing, Nothing)
                    Else
                        ' For a case when same value is entered in the textbox, the Valuechanged event does not fire
                        ' so we are now firing the Enter event to select the text
                        nudExpiratoryTemperature_Enter(nudExpiratoryTemperature, New EventArgs)
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the ExpiratoryTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This has no Try block, so a failure here propagates unlogged. It applies only the
    ''' decimals-and-default step, without reconfiguring the range or storing anything. LostFocus
    ''' repeats that step and also stores the value.
    ''' </summary>
    Private Sub nudExpiratoryTemperature_Leave(sender As Object, e As EventArgs) Handles nudExpiratoryTemperature.Leave
        If (Me.initialized) Then
            validateControlsClassObject.UpDownControlLeave(nudExpiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.NoofDecimals, _
                                            IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.DefaultValue)
        End If
    End Sub

    ''' <summary>
    ''' This follows the same configure, leave and store sequence as the inspiratory temperature.
    ''' Values outside 0..255 fail in Convert.ToByte after the validator calls have already run.
    ''' </summary>
    Private Sub nudExpiratoryTemperature_LostFocus(sender As Object, e As EventArgs) Handles nudExpiratoryTemperature.LostFocus
        Try
            If (Me.initialized) Then
                Me.validateControlsClassObject.UpDownConfigure(Me.nudExpiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.MinValue,
                                                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.MaxValue)
                Me.validateControlsClassObject.UpDownControlLeave(Me.nudExpiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.NoofDecimals,
                                                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.DefaultValue)
                IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.SetValue = Convert.ToByte(nudExpiratoryTemperature.Value)
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the ExpiratoryTemperature control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The expiratory viscosity keystroke check goes to the same shared validator routine used by
    ''' the other three text boxes.
    ''' </summary>
    Private Sub txtExpiratoryViscosity_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtExpiratoryViscosity.KeyPress
        Try
            If (initialized) Then
                validateControlsClassObject.TextControlKeyPress(txtExpiratoryViscosity, e)
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the ExpiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The flag is set before validation, so it is True even if the validator or the store then
    ''' throws.
    ''' </summary>
    Private Sub txtExpiratoryViscosity_LostFocus(sender As Object, e As EventArgs) Handles txtExpiratoryViscosity.LostFocus
        Try
            If (Me.initialized) Then
                Me.isExpiratoryViscosity = True
                Me.validateControlsClassObject.TextControlLeave(Me.txtExpiratoryViscosity, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.MinValue,
                                                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.MaxValue,
                                                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.NoofDecimals,
                                                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.DefaultValue)
                IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.SetValue = txtExpiratoryViscosity.Text
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the ExpiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Host mode only notifies the host. Direct mode stores the unvalidated text on every change,
    ''' and LostFocus later overwrites it with the validated text.
    ''' </summary>
    Private Sub txtExpiratoryViscosity_TextChanged(sender As Object, e As EventArgs) Handles txtExpiratoryViscosity.TextChanged
        Try
            If (initialized) Then
                If preferenceViewObject IsNot Nothing Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.SetValue = txtExpiratoryViscosity.Text
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the ExpiratoryViscosity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The expiratory molecular weight keystroke check is delegated just like the other text boxes,
    ''' and only once initialized.
    ''' </summary>
    Private Sub txtExpiratoryMolecularWeight_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtExpiratoryMolecularWeight.KeyPress
        Try
            If (initialized) Then
                validateControlsClassObject.TextControlKeyPress(txtExpiratoryMolecularWeight, e)
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the ExpiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This uses the flag, validate and store order of the expiratory viscosity handler. The stored
    ''' string is whatever text remains after TextControlLeave has processed the box.
    ''' </summary>
    Private Sub txtExpiratoryMolecularWeight_LostFocus(sender As Object, e As EventArgs) Handles txtExpiratoryMolecularWeight.LostFocus
        Try
            If (initialized) Then
                Me.isExpiratoryMolecularWeight = True
                Me.validateControlsClassObject.TextControlLeave(Me.txtExpiratoryMolecularWeight, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.MinValue,
                                                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.MaxValue,
                                                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.NoofDecimals,
                                                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.DefaultValue)
                IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.SetValue = txtExpiratoryMolecularWeight.Text
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the ExpiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This uses either-or handling, unlike its inspiratory counterpart. With a host attached, the
    ''' preference is not updated until focus leaves the box or SaveValue runs.
    ''' </summary>
    Private Sub txtExpiratoryMolecularWeight_TextChanged(sender As Object, e As EventArgs) Handles txtExpiratoryMolecularWeight.TextChanged
        Try
            If (initialized) Then
                If (preferenceViewObject IsNot Nothing) Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.SetValue = txtExpiratoryMolecularWeight.Text
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the ExpiratoryMolecularWeight control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This handler is not gated by initialized. It selects the humidity text so typing replaces
    ''' it, and KeyUp also calls it when the value is at Maximum.
    ''' </summary>
    Private Sub nudExpiratoryRelativeHumidity_Enter(sender As Object, e As EventArgs) Handles nudExpiratoryRelativeHumidity.Enter
        Try
            nudExpiratoryRelativeHumidity.Select(0, Len(nudExpiratoryRelativeHumidity.Value))
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' A value below Maximum is stored through nudExpiratoryRelativeHumidity_ValueChanged. At
    ''' Maximum, ValueChanged would not follow a retyped identical value, so the text is reselected
    ''' instead.
    ''' </summary>
    Private Sub nudExpiratoryRelativeHumidity_KeyUp(sender As Object, e As KeyEventArgs) Handles nudExpiratoryRelativeHumidity.KeyUp
        Try
            If (initialized) Then
                If (preferenceViewObject IsNot Nothing) Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    If (Me.nudExpiratoryRelativeHumidity.Value < Me.nudExpiratoryRelativeHumidity.Maximum) Then
                        nudExpiratoryRelativeHumidity_ValueChanged(Nothing, Nothing)
                    Else
                        ' For a case when same value is entered in the textbox, the Valuechanged event does not fire
                        ' so we are now firing the Enter event to select the text
                        nudExpiratoryRelativeHumidity_Enter(nudExpiratoryRelativeHumidity, New EventArgs)
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This applies only the decimals-and-default step. Unlike the expiratory temperature Leave,
    ''' failures here are logged through LogError before being rethrown.
    ''' </summary>
    Private Sub nudExpiratoryRelativeHumidity_Leave(sender As Object, e As EventArgs) Handles nudExpiratoryRelativeHumidity.Leave
        Try
            If (initialized) Then
                validateControlsClassObject.UpDownControlLeave(nudExpiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.NoofDecimals, _
                                                IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.DefaultValue)
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when executing event.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The range is taken from ExpiratoryRelativeHumidity's MinValue and MaxValue. After leave
    ''' processing, the value is rounded to a Byte and stored whether or not a host view is
    ''' attached.
    ''' </summary>
    Private Sub nudExpiratoryRelativeHumidity_LostFocus(sender As Object, e As EventArgs) Handles nudExpiratoryRelativeHumidity.LostFocus
        Try
            If (Me.initialized) Then
                Me.validateControlsClassObject.UpDownConfigure(Me.nudExpiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.MinValue,
                                                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.MaxValue)
                Me.validateControlsClassObject.UpDownControlLeave(Me.nudExpiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.NoofDecimals,
                                                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.DefaultValue)
                IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue = Convert.ToByte(nudExpiratoryRelativeHumidity.Value)
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the ExpiratoryRelativeHumidity control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' A new calculator is built for every click and receives this view. Its XML setting depends on
    ''' whether LoadGasControl has run yet.
    ''' </summary>
    Private Sub btnGasCalculator_Click(sender As Object, e As EventArgs) Handles btnGasCalculator.Click
        Try
            Dim gasCalculatorObject As GasCalculatorScreen = New GasCalculatorScreen(Me)
            gasCalculatorObject.WriteToXmlRequired = writeXml
            ' The calculator is initialized with Nothing before it is shown.
            gasCalculatorObject.initialize(Nothing)
            ' ShowDialog blocks until the calculator closes, with this view as owner. The Activate
            ' call on the next line runs only after the dialog has returned.
            gasCalculatorObject.ShowDialog(Me)
            gasCalculatorObject.Activate()
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while loading the Gas Calculator." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while loading the Gas Calculator." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while loading the Gas Calculator." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Assigning to the function name is VB's way of returning, so this returns the view typed as
    ''' IAdvancedView.
    ''' </summary>
    Friend Function GetObject() As IAdvancedView
        GetObject = Me
    End Function

    ''' <summary>
    ''' The text and the stack trace are joined with no separator. If logging itself throws, the
    ''' failure is written to Trace output and rethrown, so the caller still sees an exception.
    ''' </summary>
    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messageType As EnumMessageType = EnumMessageType.Error)
        Try
            Dim MessageBuilder As New System.Text.StringBuilder
            MessageBuilder.Append(text)
            MessageBuilder.Append(exception)
            LogMessages(Me, MessageBuilder.ToString(), messageType)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Copies all eight controls into the preference, regardless of initialized or host mode. The
    ''' four numeric values are written first. If one of them is outside 0..255, Convert.ToByte
    ''' throws part-way, the fields before it stay written and the rest are left unchanged.
    ''' </summary>
    Public Sub SaveValue() Implements IAdvancedView.SaveValue
        Try
            IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue = Convert.ToByte(nudExpiratoryRelativeHumidity.Value)
            IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.SetValue = Convert.ToByte(nudExpiratoryTemperature.Value)
            IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue = Convert.ToByte(nudInspiratoryRelativeHumidity.Value)
            IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.SetValue = Convert.ToByte(nudInspiratoryTemperature.Value)
            IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.SetValue = txtExpiratoryViscosity.Text
            IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.SetValue = txtExpiratoryMolecularWeight.Text
            IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.SetValue = txtInspiratoryMolecularWeight.Text
            IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.SetValue = txtInspiratoryViscosity.Text
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception when saving the template." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception when saving the template." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception when saving the template." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#Region "Common Functions for Localization"
    ''' <summary>
    ''' Each group box first gets Arial 8.25 point and then a bold copy of that font.
    ''' </summary>
    Public Sub Changefont() Implements IAdvancedView.ChangeFont
        gbInspiratoryGasSettings.Font = New Font("Arial", 8.25)
        gbInspiratoryGasSettings.Font = New Font(gbInspiratoryGasSettings.Font, FontStyle.Bold)
        gbExpiratoryGasSettings.Font = New Font("Arial", 8.25)
        ' The expiratory box's bold font is built from the inspiratory box's font, which is
        ' already Arial 8.25 bold at this point. Both boxes therefore end up in the same face,
        ' size and style.
        gbExpiratoryGasSettings.Font = New Font(gbInspiratoryGasSettings.Font, FontStyle.Bold)
    End Sub
#End Region
#End Region

#Region "Event"
    ''' <summary>
    ''' This is raised by the control on each value change and is also called directly from KeyUp
    ''' with Nothing arguments. In direct mode, it reapplies the min/max range from the preference
    ''' and then stores the rounded Byte value.
    ''' </summary>
    Private Sub nudExpiratoryRelativeHumidity_ValueChanged(sender As Object, e As EventArgs) Handles nudExpiratoryRelativeHumidity.ValueChanged
        Try
            If (initialized) Then
                If (preferenceViewObject IsNot Nothing) Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    Me.validateControlsClassObject.UpDownConfigure(nudExpiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.MinValue,
                                                IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.MaxValue)
                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue = Convert.ToByte(nudExpiratoryRelativeHumidity.Value)
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This has the same host-or-direct split as the handler above, using the ExpiratoryTemperature
    ''' field's limits. In host mode, the range is not reapplied here and nothing is stored.
    ''' </summary>
    Private Sub nudExpiratoryTemperature_ValueChanged(sender As Object, e As EventArgs) Handles nudExpiratoryTemperature.ValueChanged
        Try
            If (initialized) Then
                If (preferenceViewObject IsNot Nothing) Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    Me.validateControlsClassObject.UpDownConfigure(nudExpiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.MinValue,
                                                IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.MaxValue)
                    IPreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.SetValue = Convert.ToByte(nudExpiratoryTemperature.Value)
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' For inspiratory humidity in direct mode, the value is stored as soon as it changes. For
    ''' example, 50.4 is stored as 50, without waiting for focus to leave.
    ''' </summary>
    Private Sub nudInspiratoryRelativeHumidity_ValueChanged(sender As Object, e As EventArgs) Handles nudInspiratoryRelativeHumidity.ValueChanged
        Try
            If (initialized) Then
                If (preferenceViewObject IsNot Nothing) Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    Me.validateControlsClassObject.UpDownConfigure(nudInspiratoryRelativeHumidity, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.MinValue,
                                                IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.MaxValue)
                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue = Convert.ToByte(nudInspiratoryRelativeHumidity.Value)
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' In direct mode, the range is configured before the value is read, so the stored Byte
    ''' reflects the control after UpDownConfigure. Values outside 0..255 raise OverflowException,
    ''' which is logged and rethrown.
    ''' </summary>
    Private Sub nudInspiratoryTemperature_ValueChanged(sender As Object, e As EventArgs) Handles nudInspiratoryTemperature.ValueChanged
        Try
            If (initialized) Then
                If (preferenceViewObject IsNot Nothing) Then
                    preferenceViewObject.SendChangeEvent()
                Else
                    Me.validateControlsClassObject.UpDownConfigure(nudInspiratoryTemperature, IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.MinValue,
                                                IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.MaxValue)
                    IPreferenceObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.SetValue = Convert.ToByte(nudInspiratoryTemperature.Value)
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception while changing the value of the control." & Date.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
#End Region

End Class

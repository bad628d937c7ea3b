' Connects the gas calculator form to its presenter for the N2, O2 and CO2 inputs, and exposes the
' view-interface properties for the user gas 10 viscosity fields, the XML write flag and the
' captions. Every numeric handler follows one path: on ValueChanged, once initialized, the control
' is configured with its preference bounds and its value is stored in the preference entity under
' the current blend key. The presenter then recomputes viscosity and molecular weight, and the
' matching inspiratory or expiratory balance gas is recalculated. On Leave, the value and its
' configured decimal count go to the shared validation object. Each radio button records whether
' its gas is the balance gas and disables that gas's numeric fields while it is.
Imports PlugInPresenter

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements IGasCalculatorView

#Region " UserControls "

#End Region

#Region "Declarations"

#End Region

#Region "Properties"

    ''' <summary>
    ''' Exposes the user gas 10 viscosity coefficient as a Double although the NumericUpDown holds a
    ''' Decimal, so every read and write crosses a type conversion.
    ''' </summary>
    Public Property ViscosityCoffiecientUserGas10NumericUpDown() As Double Implements IGasCalculatorView.ViscosityCoffiecientUserGas10NumericUpDown
        Get
            Return Convert.ToDouble(nudViscosityCoEfficientUserGas10.Value)
        End Get
        Set(value As Double)
            ' CDec throws OverflowException for a Double outside the Decimal range, and
            ' NumericUpDown.Value throws ArgumentOutOfRangeException outside the control's Minimum
            ' and Maximum, so callers must pass values within the control's limits; a value that
            ' differs from the current one also raises the control's ValueChanged event.
            nudViscosityCoEfficientUserGas10.Value = CDec(value)
        End Set
    End Property

    ''' <summary>
    ''' Same Double-to-Decimal wrapping as the coefficient property, applied to the user gas 10
    ''' viscosity intercept control.
    ''' </summary>
    Public Property ViscosityInterceptUserGas10NumericUpDown() As Double Implements IGasCalculatorView.ViscosityInterceptUserGas10NumericUpDown
        Get
            Return Convert.ToDouble(nudViscosityInterceptUserGas10.Value)
        End Get
        Set(value As Double)
            nudViscosityInterceptUserGas10.Value = CDec(value)
        End Set
    End Property

    ''' <summary>
    ''' Only reads and writes the writeXml field, with no side effects, so setting it does not
    ''' itself trigger any writing.
    ''' </summary>
    Public Property WriteToXmlRequired() As Boolean Implements IGasCalculatorView.WriteToXmlRequired
        Get
            Return writeXml
        End Get
        Set(value As Boolean)
            writeXml = value
        End Set
    End Property

    ''' <summary>
    ''' The caption setters are write-only because text flows one way, from the presenter into the
    ''' controls; nothing reads captions back through the interface.
    ''' </summary>
    Public WriteOnly Property CalculatorPageName() As String Implements IGasCalculatorView.CalculatorPageName
        Set(value As String)
            tpCalculator.Text = value
        End Set
    End Property

    Public WriteOnly Property CustomGasesPageName() As String Implements IGasCalculatorView.CustomGasesPageName
        Set(value As String)
            tpCustomGases.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the form's own title bar text rather than a child control's text.
    ''' </summary>
    Public WriteOnly Property GasCalculatorTitle() As String Implements IGasCalculatorView.GasCalculatorTitle
        Set(value As String)
            Text = value
        End Set
    End Property

    Public WriteOnly Property CancelButtonName() As String Implements IGasCalculatorView.CancelButtonName
        Set(value As String)
            btnCancel.Text = value
        End Set
    End Property

    Public WriteOnly Property OKButtonName() As String Implements IGasCalculatorView.OKButtonName
        Set(value As String)
            btnOk.Text = value
        End Set
    End Property

#End Region

#Region "Controls Events"

#Region "ExapiratoryN2 "

    ''' <summary>
    ''' Event of ExpiratoryN2 Numeric UpDown Control raised on leave.
    ''' </summary>
    Private Sub nudExpiratoryN2_Leave(sender As Object, e As EventArgs) Handles nudExpiratoryN2.Leave
        Try
            ' Validation runs only after initialization, so focus changes while the form is being
            ' filled do not trigger it; the validator receives the control, the decimal count
            ' configured for expiratory N2 and the value currently shown.
            If initialized Then validateControlsClassObject.UpDownControlLeave(nudExpiratoryN2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2.Expiratory.NoofDecimals, nudExpiratoryN2.Value)
        Catch ex As Common.GasFlowAnalyzerException
            ' Each catch builds the same message from the current time formatted in the current
            ' culture and the exception's stack trace, logs it as an exception, then uses a bare
            ' Throw so the original stack trace is kept for the caller.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            ' Rethrowing lets the exception leave the event handler and reach the form's UI-thread
            ' exception handling instead of being swallowed here.
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Event of ExpiratoryN2 Numeric UpDown Control Valuechanged.
    ''' </summary>
    Private Sub nudExpiratoryN2_ValueChanged(sender As Object, e As EventArgs) Handles nudExpiratoryN2.ValueChanged
        Try
            ' When the form is initialized and the user changes this field from, say, 78 to 79,
            ' the entity entry for the current blend becomes 79.0 before the recalculation below.
            ' When the same change comes from loading while initialized is False, the entity keeps
            ' its stored value, but the recalculation still runs.
            If initialized Then
                ' The control is reconfigured from the expiratory N2 MinValue and MaxValue in the
                ' preferences each time the value changes, before the new value is stored.
                validateControlsClassObject.UpDownConfigure(nudExpiratoryN2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2.Expiratory.MaxValue)
                ' Values are stored per blendSelectedItemKey, so each blend keeps its own
                ' expiratory N2 figure; the control's Decimal is converted to Double for the
                ' entity.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(nudExpiratoryN2.Value)
            End If
            ' Sits outside the If, so values pushed into the control during loading still drive
            ' the presenter's viscosity and molecular weight recalculation for the selected blend.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)

            ' Runs after the presenter update and passes the changed control in, so only the
            ' expiratory balance is recalculated for an expiratory edit.
            CalculateExpiratoryBalanceGas(nudExpiratoryN2)
        Catch ex As Common.GasFlowAnalyzerException
            ' Exceptions from the presenter or the balance calculation above are also caught here,
            ' logged with this control's message and rethrown.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Event of N2 Radio Button Control checkedChanged.
    ''' </summary>
    Private Sub rdoN2_CheckedChanged(sender As Object, e As EventArgs) Handles rdoN2.CheckedChanged
        Try
            ' Before initialization nothing is written to the preferences; only the enabled state
            ' below is updated.
            If initialized Then
                ' Stores whether N2 is the balance gas for the selected blend, using the radio
                ' button's current Checked state.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoN2.Checked
            End If
            ' Runs whether or not the form is initialized, so the enabled state of both N2 fields
            ' always matches the radio button, including while loading. If the radio buttons share
            ' a container, moving the selection from one gas to another raises CheckedChanged on
            ' both: one handler re-enables its fields and the other disables its own.
            If rdoN2.Checked = True Then
                ' Both inspiratory and expiratory N2 fields are locked together, so a balance gas
                ' cannot be edited in either phase.
                nudInspiratoryN2.Enabled = False
                nudExpiratoryN2.Enabled = False
            Else
                nudInspiratoryN2.Enabled = True
                nudExpiratoryN2.Enabled = True
            End If
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Event of InspiratoryN2 Numeric UpDown Control raised on leave.
    ''' </summary>
    Private Sub nudInspiratoryN2_Leave(sender As Object, e As EventArgs) Handles nudInspiratoryN2.Leave
        Try
            ' Same leave-time validation as the expiratory field, but with the inspiratory N2
            ' decimal count, which may differ.
            If initialized Then validateControlsClassObject.UpDownControlLeave(nudInspiratoryN2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2.Inspiratory.NoofDecimals, nudInspiratoryN2.Value)
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Event of InspiratoryN2 Numeric UpDown Control Valuechanged.
    ''' </summary>
    Private Sub nudInspiratoryN2_ValueChanged(sender As Object, e As EventArgs) Handles nudInspiratoryN2.ValueChanged
        Try
            If initialized Then
                ' Inspiratory N2 has its own MinValue and MaxValue in the preferences, separate
                ' from the expiratory limits.
                validateControlsClassObject.UpDownConfigure(nudInspiratoryN2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2.Inspiratory.MaxValue)
                ' Writes to the inspiratory value collection under the same blend key, leaving the
                ' expiratory N2 entry for that blend unchanged.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.N2.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(nudInspiratoryN2.Value)
            End If
            ' Recalculation is triggered for the selected blend even when the value came from
            ' loading rather than from the user.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Inspiratory edits feed only CalculateInspiratoryBalanceGas, so the expiratory
            ' balance stays untouched by this change.
            CalculateInspiratoryBalanceGas(nudInspiratoryN2)
        Catch ex As Common.GasFlowAnalyzerException
            ' Message text names the inspiratory N2 control, which tells these log entries apart
            ' from those of the expiratory field.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory N2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

#End Region

#Region "O2 "

    ''' <summary>
    ''' Event of O2 Radio Button Control checkedChanged.
    ''' </summary>
    Private Sub rdoO2_CheckedChanged(sender As Object, e As EventArgs) Handles rdoO2.CheckedChanged
        Try
            If initialized Then
                ' Same rule as for N2: the O2 balance flag is stored per blend key and only after
                ' initialization.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.O2.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoO2.Checked
            End If
            ' Checking O2 as the balance gas disables both O2 numeric fields; clearing it enables
            ' them again.
            If rdoO2.Checked = True Then
                nudInspiratoryO2.Enabled = False
                nudExpiratoryO2.Enabled = False
            Else
                nudInspiratoryO2.Enabled = True
                nudExpiratoryO2.Enabled = True
            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' An exception from the preference write above is logged with the O2 message and
            ' rethrown unchanged.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Event of InspiratoryO2 Numeric UpDown Control raised on leave.
    ''' </summary>
    Private Sub nudInspiratoryO2_Leave(sender As Object, e As EventArgs) Handles nudInspiratoryO2.Leave
        Try
            ' Uses the decimal count configured for inspiratory O2 when validating the value as
            ' focus leaves the field.
            If initialized Then validateControlsClassObject.UpDownControlLeave(nudInspiratoryO2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.O2.Inspiratory.NoofDecimals, nudInspiratoryO2.Value)
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Event of InspiratoryO2 Numeric UpDown Control Valuechanged.
    ''' </summary>
    Private Sub nudInspiratoryO2_ValueChanged(sender As Object, e As EventArgs) Handles nudInspiratoryO2.ValueChanged
        Try
            If initialized Then
                ' Bounds come from the inspiratory O2 entry in the preferences and are applied
                ' before the value is stored.
                validateControlsClassObject.UpDownConfigure(nudInspiratoryO2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.O2.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.O2.Inspiratory.MaxValue)
                ' The O2 inspiratory value is stored for the current blend only; other blends keep
                ' their own values.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.O2.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(nudInspiratoryO2.Value)
            End If
            ' Recalculating after every O2 change keeps the presenter's viscosity and molecular
            ' weight in step with the latest gas values for the blend.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Passes the O2 control to the inspiratory balance calculation, the same routine the
            ' N2 and CO2 inspiratory handlers use.
            CalculateInspiratoryBalanceGas(nudInspiratoryO2)
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Event of ExpiratoryO2 Numeric UpDown Control raised on leave.
    ''' </summary>
    Private Sub nudExpiratoryO2_Leave(sender As Object, e As EventArgs) Handles nudExpiratoryO2.Leave
        Try
            ' The expiratory O2 decimal count is read from the preferences each time focus leaves,
            ' so a changed preference applies on the next leave.
            If initialized Then validateControlsClassObject.UpDownControlLeave(nudExpiratoryO2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.O2.Expiratory.NoofDecimals, nudExpiratoryO2.Value)
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Event of ExpiratoryO2 Numeric UpDown Control Valuechanged.
    ''' </summary>
    Private Sub nudExpiratoryO2_ValueChanged(sender As Object, e As EventArgs) Handles nudExpiratoryO2.ValueChanged
        Try
            If initialized Then
                ' Limits for this field come from the expiratory O2 entry in the preferences, not
                ' from the inspiratory one.
                validateControlsClassObject.UpDownConfigure(nudExpiratoryO2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.O2.Expiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.O2.Expiratory.MaxValue)
                ' Stores the expiratory O2 value for the selected blend as a Double.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.O2.Expiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(nudExpiratoryO2.Value)
            End If
            ' Runs regardless of initialized, like the other ValueChanged handlers.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' Expiratory O2 changes recalculate only the expiratory balance, in the same way as
            ' expiratory N2.
            CalculateExpiratoryBalanceGas(nudExpiratoryO2)
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Expiratory O2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

#End Region

#Region "CO2 "

    ''' <summary>
    ''' Event of CO2 Radio Button Control checkedChanged.
    ''' </summary>
    Private Sub rdoCO2_CheckedChanged(sender As Object, e As EventArgs) Handles rdoCO2.CheckedChanged
        Try
            If initialized Then
                ' The CO2 balance flag follows the same per-blend storage as N2 and O2 and is
                ' skipped before initialization.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.CO2.BalanceGas.SetPropertyValue(blendSelectedItemKey) = rdoCO2.Checked
            End If
            ' The enabled state of both CO2 fields follows the radio button in every case, whether
            ' initialized or not.
            If rdoCO2.Checked = True Then
                nudInspiratoryCO2.Enabled = False
                nudExpiratoryCO2.Enabled = False
            Else
                nudInspiratoryCO2.Enabled = True
                nudExpiratoryCO2.Enabled = True
            End If
        Catch ex As Common.GasFlowAnalyzerException
            ' A failure while changing CO2 is logged with the CO2 message and rethrown to the
            ' caller.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of CO2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of CO2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of CO2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Event of InspiratoryCO2 Numeric UpDown Control raised on leave.
    ''' </summary>
    Private Sub nudInspiratoryCO2_Leave(sender As Object, e As EventArgs) Handles nudInspiratoryCO2.Leave
        Try
            ' Validation on leave uses the inspiratory CO2 decimal count and is skipped until the
            ' form is initialized.
            If initialized Then validateControlsClassObject.UpDownControlLeave(nudInspiratoryCO2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.CO2.Inspiratory.NoofDecimals, nudInspiratoryCO2.Value)
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory CO2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory CO2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory CO2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Event of InspiratoryCO2 Numeric UpDown Control Valuechanged.
    ''' </summary>
    Private Sub nudInspiratoryCO2_ValueChanged(sender As Object, e As EventArgs) Handles nudInspiratoryCO2.ValueChanged
        Try
            If initialized Then
                ' The control is configured with the inspiratory CO2 MinValue and MaxValue from
                ' the preferences.
                validateControlsClassObject.UpDownConfigure(nudInspiratoryCO2, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.CO2.Inspiratory.MinValue, gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.CO2.Inspiratory.MaxValue)
                ' The CO2 value is stored under the current blend key, so switching blends keeps
                ' each blend's CO2 value separate.
                gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.CO2.Inspiratory.Value.SetPropertyValue(blendSelectedItemKey) = Convert.ToDouble(nudInspiratoryCO2.Value)
            End If
            ' Presenter recalculation comes before the balance calculation, as in every other gas
            ' handler.
            gasCalculatorPresenterObject.CalculateValuesOfViscosityAndMolecularWeight(blendSelectedItemKey)
            ' The inspiratory balance is recalculated with the CO2 control passed in as the field
            ' that changed.
            CalculateInspiratoryBalanceGas(nudInspiratoryCO2)
        Catch ex As Common.GasFlowAnalyzerException
            ' Message text names inspiratory CO2, so log entries from this handler can be told
            ' apart from the others.
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory CO2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory CO2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the value of Inspiratory CO2 control." + DateTime.Now.ToString(Globalization.CultureInfo.CurrentCulture) + Microsoft.VisualBasic.ChrW(92) + Microsoft.VisualBasic.ChrW(110) + " " + ex.StackTrace, Common.EnumMessageType.Exception)
            Throw
        End Try
    End Sub

#End Region

#End Region

#Region "Local declaration"

#End Region

End Class

' Code-behind for a Windows Forms gas calculator screen, covering its construction, the presenter
' start-up and the inspiratory balance-gas calculation. The constructor only builds the controls
' and stores the advanced view and constants object, and `initialize` must be called afterwards to
' create the presenter and load the gas lists. `CalculateInspiratoryBalanceGas` reads fifteen
' inspiratory NumericUpDown values and writes the remainder to 100% into whichever gas is selected
' as balance in `pnlBalanceGases`. It runs only once the `isGasCalculatorLoaded` flag is set.
' Every method logs a timestamped stack trace on failure and rethrows, so callers still see the
' exception.
Imports System.Globalization
Imports Common

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements PlugInPresenter.IGasCalculatorView

#Region "Private Members"

    ''' <summary>
    ''' Created once per form instance when the field initializers run, before the constructor body
    ''' executes.
    ''' </summary>
    Private validateControlsClassObject As ValidateControlsClass = New ValidateControlsClass

#End Region

#Region "Constructor"
    ''' <summary>
    ''' Initializes the class members.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal objAdvanceView As PlugInPresenter.IAdvancedView)
        ' `InitializeComponent` must run first so that the designer controls exist before anything
        ' else on the form touches them.
        Try
            InitializeComponent()

            ' The caller's advanced view is kept as given; the constructor does not check it for
            ' Nothing.
            IAdvancedViewObject = objAdvanceView

            ' The constants object also supplies `LanguageSet`, which the He branch of the balance
            ' calculation uses for its message box caption, so it must exist before that method
            ' runs.
            commonClassObject = New PlugInConstants()

        Catch exception As GasFlowAnalyzerException
            ' The three catch blocks log the same message and differ only in the exception type
            ' they match. The general `Exception` handler has to stay last, or it would catch
            ' everything before the more specific handlers.
            LogClass.LogMessages(Me, "Exception while initializing the components." + Date.Now.ToString(CultureInfo.CurrentCulture) + vbNewLine _
                         + exception.StackTrace, EnumMessageType.ErrorMessage)
            ' A bare `Throw` rethrows the original exception with its stack trace intact, so
            ' construction fails after the error has been logged.
            Throw
        Catch exception As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while initializing the components." + Date.Now.ToString(CultureInfo.CurrentCulture) + vbNewLine _
                                       + exception.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch exception As Exception
            LogClass.LogMessages(Me, "Exception while initializing the components." + Date.Now.ToString(CultureInfo.CurrentCulture) + vbNewLine _
                         + exception.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Makes the presenter and fills the user gases and blend gases from the given preferences (the
    ''' data service's when Nothing); selecting the blend gas then loads the calculator's values.
    ''' </summary>
    Public Sub initialize(ByVal preferenceObject As PlugInDTO.IPreference)
        ' The presenter gets this form as its view, so it can push gas data back through the
        ' `IGasCalculatorView` members.
        gasCalculatorPresenterObject = New PlugInPresenter.GasCalculatorPresenter(Me)
        ' User gases are loaded before the blend items because, per the summary above, selecting a
        ' blend gas is what fills in the calculator's values.
        gasCalculatorPresenterObject.LoadUserGases(preferenceObject)
        ' This runs before `initialized` is set, so any control changes made while loading are not
        ' treated as user entries.
        gasCalculatorPresenterObject.LoadBlendItems()
        ' From here on the controls' handlers store what the user enters.
        initialized = True
    End Sub

#End Region

#Region "Calculate balance gases Method"

    ''' <summary>
    ''' Calculates the inspiratory balance gas percentage
    ''' </summary>
    ''' <param name="objControl"></param>
    ''' <remarks></remarks>
    Public Sub CalculateInspiratoryBalanceGas(ByVal objControl As NumericUpDown)
        ' `objControl` is the spinner the user just edited; it is only touched when the remaining
        ' gases already exceed 100%.
        Try
            ' Before the calculator is marked loaded, the method does nothing, so values set while
            ' the form is being filled do not trigger a rebalance.
            If isGasCalculatorLoaded Then
                ' All fifteen inspiratory spinners are summed, including the one currently acting
                ' as balance gas; its own share is subtracted in the matching case below.
                sumofAllGases = nudInspiratoryN2.Value + nudInspiratoryO2.Value + nudInspiratoryCO2.Value + nudInspiratoryN2O.Value + nudInspiratoryHe.Value + _
                                       nudInspiratoryCustom1.Value + nudInspiratoryCustom2.Value + nudInspiratoryCustom3.Value + _
                                       nudInspiratoryCustom4.Value + nudInspiratoryCustom5.Value + nudInspiratoryCustom6.Value + _
                                       nudInspiratoryCustom7.Value + nudInspiratoryCustom8.Value + nudInspiratoryCustom9.Value + nudInspiratoryCustom10.Value

                ' The loop does not stop after the checked radio button is found; each control in
                ' the panel is examined, and non-radio controls are skipped.
                For Each ctrl As Control In pnlBalanceGases.Controls
                    If TypeOf ctrl Is RadioButton Then
                        ' Only a checked radio button selects the balance gas; if none is checked,
                        ' no spinner is changed.
                        If CType(ctrl, RadioButton).Checked Then
                            Dim controlName As String = ctrl.Name
                            ' The balance gas is chosen by the radio button's `Name`, so renaming
                            ' a button in the designer without updating these case strings
                            ' silently disables its balance calculation.
                            Select Case controlName
                                Case "rdoHe"

                                    'Subtract the current He % from the total sum as the He % value will be changed here.
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryHe.Value)), 2, TriState.True)
                                    'If the total exceeds 100 then show the error message
                                    'and set the objControl value to 0
                                    If sumofAllGases > 100 Then
                                        ' `MsgBox` with style 0 shows an OK-only box and blocks
                                        ' until it is dismissed; unlike the other cases, the He
                                        ' branch reports the error before it zeroes the edited
                                        ' control.
                                        MsgBox("ERROR: Gas Percentages cannot exceed 100%.", 0, commonClassObject.LanguageSet.Translate("VTPlus", "20341::VT Gas Flow Analyzer"))
                                        objControl.Value = 0
                                    End If
                                    'Subtract the total sum from 100% as balance gas changes with the other gases, basically the He % changes in this case.
                                    nudInspiratoryHe.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    ' `Exit Select` only leaves the Select block; the For Each
                                    ' loop carries on with the remaining panel controls.
                                    Exit Select

                                Case "rdoN2"
                                    ' Worked example with N2 as balance: O2=21, CO2=5 and N2=74
                                    ' give 100. If the user raises O2 to 30, the sum becomes 109,
                                    ' removing N2's 74 leaves 35, and N2 is set to 100-35=65.
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryN2.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        ' `BeginInvoke` posts `ShowMessage` to the form's message
                                        ' queue, so the error message appears after the current
                                        ' handler finishes instead of blocking in the middle of
                                        ' the value update.
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        ' The spinner the user just changed is reset to 0 when the
                                        ' gases other than the balance gas already total more than
                                        ' 100%.
                                        objControl.Value = 0
                                    End If
                                    ' `FormatNumber(..., 2, TriState.True)` rounds the remainder
                                    ' to two decimal places with a leading zero, and the resulting
                                    ' string is converted back into the spinner's Decimal value.
                                    nudInspiratoryN2.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoN2O"
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryN2O.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        ' In this branch the control is zeroed before the message
                                        ' is queued, which is the reverse of the other cases;
                                        ' because the message is posted asynchronously, the user
                                        ' sees the same result either way.
                                        objControl.Value = 0
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                    End If
                                    nudInspiratoryN2O.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoO2"
                                    ' O2 follows the same pattern: remove its own value from the
                                    ' total, check the rest against 100, then assign it the
                                    ' remainder.
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryO2.Value)), 2, TriState.True)

                                    If (sumofAllGases > 100) Then
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        objControl.Value = 0
                                    End If
                                    nudInspiratoryO2.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoCO2"
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryCO2.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        objControl.Value = 0
                                    End If
                                    nudInspiratoryCO2.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoCustom1"
                                    ' Each of the ten custom gases repeats this pattern with its
                                    ' own spinner. Adding another gas means extending the sum
                                    ' above and adding a matching case with the radio button's
                                    ' exact name.
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryCustom1.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        objControl.Value = 0
                                    End If
                                    nudInspiratoryCustom1.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoCustom2"
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryCustom2.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        objControl.Value = 0
                                    End If
                                    nudInspiratoryCustom2.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoCustom3"
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryCustom3.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        objControl.Value = 0
                                    End If
                                    nudInspiratoryCustom3.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoCustom4"
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryCustom4.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        objControl.Value = 0
                                    End If
                                    nudInspiratoryCustom4.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoCustom5"
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryCustom5.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        objControl.Value = 0
                                    End If
                                    nudInspiratoryCustom5.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoCustom6"
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryCustom6.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        objControl.Value = 0
                                    End If
                                    nudInspiratoryCustom6.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoCustom7"
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryCustom7.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        objControl.Value = 0
                                    End If
                                    nudInspiratoryCustom7.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoCustom8"
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryCustom8.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        objControl.Value = 0
                                    End If
                                    nudInspiratoryCustom8.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoCustom9"
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryCustom9.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        objControl.Value = 0
                                    End If
                                    nudInspiratoryCustom9.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select

                                Case "rdoCustom10"
                                    sumofAllGases = FormatNumber(sumofAllGases - (Convert.ToDouble(nudInspiratoryCustom10.Value)), 2, TriState.True)
                                    If (sumofAllGases > 100) Then
                                        Me.BeginInvoke(New MethodInvoker(AddressOf ShowMessage))
                                        objControl.Value = 0
                                    End If
                                    nudInspiratoryCustom10.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                                    Exit Select
                                ' A checked radio button whose name matches none of the cases
                                ' leaves every value unchanged.
                                Case Else
                                    Exit Select
                            End Select
                        End If
                    End If
                Next
            End If

        Catch exception As GasFlowAnalyzerException
            ' Errors raised here include any failure while setting a spinner's value; each one is
            ' logged with a timestamp and stack trace and then rethrown to the event handler that
            ' called this method.
            LogClass.LogMessages(Me, "Exception while calculating Inspiratory Balance Gas." + Date.Now.ToString(CultureInfo.CurrentCulture) + vbNewLine _
             + exception.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch exception As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while calculating Inspiratory Balance Gas." + Date.Now.ToString(CultureInfo.CurrentCulture) + vbNewLine _
                         + exception.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch exception As Exception
            LogClass.LogMessages(Me, "Exception while calculating Inspiratory Balance Gas." + Date.Now.ToString(CultureInfo.CurrentCulture) + vbNewLine _
                         + exception.StackTrace, EnumMessageType.ErrorMessage)
            ' Rethrowing means a failed calculation propagates out of this method after logging
            ' rather than being swallowed here.
            Throw
        End Try
    End Sub
#End Region

End Class

' Binds the gas calculator form's controls to the presenter through the IGasCalculatorView
' interface, and handles renaming a blend gas. Write-only string properties push captions into
' labels. Double properties convert between the presenter's Double values and either NumericUpDown
' decimals or formatted text boxes, and Boolean properties mirror radio buttons. The BlendGasCombo
' property appends key/value pairs to the blend gas combo box. The Edit/Save click handler relies
' on that setter to rebuild the list, and it shares the blendEditIndex and blendEditItemKey fields
' between its two branches, so an Edit click must come before the matching Save.
Imports System.ComponentModel
Imports Common
Imports Common.Utilities
Imports DTO.BodyPlethysmograph
Imports PlugInPresenter
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports DTO.Ver7Ext

Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements IGasCalculatorView

#Region "Properties"
    ''' <summary>
    ''' Each UserGas label setter copies the presenter's caption straight into the label with the
    ''' same number. The properties are write-only, so the view offers no way to read a caption
    ''' back; the presenter must keep its own copy if it needs one.
    ''' </summary>
    Public WriteOnly Property UserGas10Label() As String Implements PlugInPresenter.IGasCalculatorView.UserGas10Label
        Set(ByVal value As String)
            lblSelectGasUserGas10.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Slots 1 to 9 follow the same one-to-one pattern as slot 10 above. Property number N always
    ''' writes lblSelectGasUserGasN, so adding a slot means adding both the label and a matching
    ''' property here.
    ''' </summary>
    Public WriteOnly Property UserGas1Label() As String Implements PlugInPresenter.IGasCalculatorView.UserGas1Label
        Set(ByVal value As String)
            lblSelectGasUserGas1.Text = value
        End Set
    End Property

    Public WriteOnly Property UserGas2Label() As String Implements PlugInPresenter.IGasCalculatorView.UserGas2Label
        Set(ByVal value As String)
            lblSelectGasUserGas2.Text = value
        End Set
    End Property

    Public WriteOnly Property UserGas3Label() As String Implements PlugInPresenter.IGasCalculatorView.UserGas3Label
        Set(ByVal value As String)
            lblSelectGasUserGas3.Text = value
        End Set
    End Property

    Public WriteOnly Property UserGas4Label() As String Implements PlugInPresenter.IGasCalculatorView.UserGas4Label
        Set(ByVal value As String)
            lblSelectGasUserGas4.Text = value
        End Set
    End Property

    Public WriteOnly Property UserGas5Label() As String Implements PlugInPresenter.IGasCalculatorView.UserGas5Label
        Set(ByVal value As String)
            lblSelectGasUserGas5.Text = value
        End Set
    End Property

    Public WriteOnly Property UserGas6Label() As String Implements PlugInPresenter.IGasCalculatorView.UserGas6Label
        Set(ByVal value As String)
            lblSelectGasUserGas6.Text = value
        End Set
    End Property

    Public WriteOnly Property UserGas7Label() As String Implements PlugInPresenter.IGasCalculatorView.UserGas7Label
        Set(ByVal value As String)
            lblSelectGasUserGas7.Text = value
        End Set
    End Property

    Public WriteOnly Property UserGas8Label() As String Implements PlugInPresenter.IGasCalculatorView.UserGas8Label
        Set(ByVal value As String)
            lblSelectGasUserGas8.Text = value
        End Set
    End Property

    Public WriteOnly Property UserGas9Label() As String Implements PlugInPresenter.IGasCalculatorView.UserGas9Label
        Set(ByVal value As String)
            lblSelectGasUserGas9.Text = value
        End Set
    End Property


    ''' <summary>
    ''' Viscosity coefficient captions for the ten user gas slots, written to the
    ''' lblViscositycoefficientUserGas labels. The misspelled property names must stay as they are
    ''' because they must match the IGasCalculatorView members they implement.
    ''' </summary>
    Public WriteOnly Property ViscosityCoffiecient10Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityCoffiecient10Label
        Set(ByVal value As String)
            lblViscositycoefficientUserGas10.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityCoffiecient1Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityCoffiecient1Label
        Set(ByVal value As String)
            lblViscositycoefficientUserGas1.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityCoffiecient2Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityCoffiecient2Label
        Set(ByVal value As String)
            lblViscositycoefficientUserGas2.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityCoffiecient3Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityCoffiecient3Label
        Set(ByVal value As String)
            lblViscositycoefficientUserGas3.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityCoffiecient4Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityCoffiecient4Label
        Set(ByVal value As String)
            lblViscositycoefficientUserGas4.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityCoffiecient5Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityCoffiecient5Label
        Set(ByVal value As String)
            lblViscositycoefficientUserGas5.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityCoffiecient6Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityCoffiecient6Label
        Set(ByVal value As String)
            lblViscositycoefficientUserGas6.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityCoffiecient7Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityCoffiecient7Label
        Set(ByVal value As String)
            lblViscositycoefficientUserGas7.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityCoffiecient8Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityCoffiecient8Label
        Set(ByVal value As String)
            lblViscositycoefficientUserGas8.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityCoffiecient9Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityCoffiecient9Label
        Set(ByVal value As String)
            lblViscositycoefficientUserGas9.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Viscosity intercept captions for the ten user gas slots. These setters follow the same
    ''' pattern as the coefficient group, each writing one lblViscosityInterceptUserGas label.
    ''' </summary>
    Public WriteOnly Property ViscosityIntercept10Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityIntercept10Label
        Set(ByVal value As String)
            lblViscosityInterceptUserGas10.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityIntercept1Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityIntercept1Label
        Set(ByVal value As String)
            lblViscosityInterceptUserGas1.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityIntercept2Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityIntercept2Label
        Set(ByVal value As String)
            lblViscosityInterceptUserGas2.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityIntercept3Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityIntercept3Label
        Set(ByVal value As String)
            lblViscosityInterceptUserGas3.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityIntercept4Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityIntercept4Label
        Set(ByVal value As String)
            lblViscosityInterceptUserGas4.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityIntercept5Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityIntercept5Label
        Set(ByVal value As String)
            lblViscosityInterceptUserGas5.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityIntercept6Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityIntercept6Label
        Set(ByVal value As String)
            lblViscosityInterceptUserGas6.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityIntercept7Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityIntercept7Label
        Set(ByVal value As String)
            lblViscosityInterceptUserGas7.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityIntercept8Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityIntercept8Label
        Set(ByVal value As String)
            lblViscosityInterceptUserGas8.Text = value
        End Set
    End Property

    Public WriteOnly Property ViscosityIntercept9Label() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityIntercept9Label
        Set(ByVal value As String)
            lblViscosityInterceptUserGas9.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Single caption for the viscosity heading label, set independently of the per-slot labels.
    ''' </summary>
    Public WriteOnly Property ViscosityLabel() As String Implements PlugInPresenter.IGasCalculatorView.ViscosityLabel
        Set(ByVal value As String)
            lblViscosity.Text = value
        End Set
    End Property


    ''' <summary>
    ''' NumericUpDown-backed properties store a Decimal while the interface speaks Double, so both
    ''' directions convert. Setting Value outside the control's Minimum..Maximum raises
    ''' ArgumentOutOfRangeException, and CDec of NaN or infinity raises OverflowException, so the
    ''' presenter must keep values within range. A changed Value also raises the control's
    ''' ValueChanged event.
    ''' </summary>
    Public Property ExpiratoryCO2NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryCO2NumericUpDown
        Get
            ' CDbl of the stored Decimal can pick up binary rounding; for example, a displayed 0.1
            ' comes back as the nearest Double to 0.1, not an exact tenth.
            Return CDbl(nudExpiratoryCO2.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryCO2.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryCO2NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryCO2NumericUpDown
        Get
            Return CDbl(nudInspiratoryCO2.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryCO2.Value = CDec(value)
        End Set
    End Property

    ''' <summary>
    ''' Mirrors the CO2 radio button. Setting it to True raises CheckedChanged, and with the default
    ''' AutoCheck behaviour it also clears the other radio buttons in the same container.
    ''' </summary>
    Public Property CO2CheckedValue() As Boolean Implements PlugInPresenter.IGasCalculatorView.CO2CheckedValue
        Get
            Return rdoCO2.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoCO2.Checked = value
        End Set
    End Property


    ''' <summary>
    ''' Slots 1 to 10 each repeat this trio: an expiratory NumericUpDown, an inspiratory
    ''' NumericUpDown and a radio button that marks the slot as selected. The numeric suffix in each
    ''' property name always matches the suffix of the control it reads and writes.
    ''' </summary>
    Public Property ExpiratoryCustom10NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryCustom10NumericUpDown
        Get
            Return CDbl(nudExpiratoryCustom10.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryCustom10.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryCustom10NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryCustom10NumericUpDown
        Get
            Return CDbl(nudInspiratoryCustom10.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryCustom10.Value = CDec(value)
        End Set
    End Property

    ''' <summary>
    ''' These Checked properties implement the interface by its short name, but they behave exactly
    ''' like the fully qualified ones above.
    ''' </summary>
    Public Property Custom10Checked() As Boolean Implements IGasCalculatorView.Custom10Checked
        Get
            Return rdoCustom10.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoCustom10.Checked = value
        End Set
    End Property


    ''' <summary>
    ''' Custom slot 1 uses the same Double/Decimal conversion as the slot 10 controls, so the same
    ''' range rules apply.
    ''' </summary>
    Public Property ExpiratoryCustom1NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryCustom1NumericUpDown
        Get
            Return CDbl(nudExpiratoryCustom1.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryCustom1.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryCustom1NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryCustom1NumericUpDown
        Get
            Return CDbl(nudInspiratoryCustom1.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryCustom1.Value = CDec(value)
        End Set
    End Property

    Public Property Custom1Checked() As Boolean Implements IGasCalculatorView.Custom1Checked
        Get
            Return rdoCustom1.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoCustom1.Checked = value
        End Set
    End Property


    Public Property ExpiratoryCustom2NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryCustom2NumericUpDown
        Get
            Return CDbl(nudExpiratoryCustom2.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryCustom2.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryCustom2NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryCustom2NumericUpDown
        Get
            Return CDbl(nudInspiratoryCustom2.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryCustom2.Value = CDec(value)
        End Set
    End Property

    Public Property Custom2Checked() As Boolean Implements IGasCalculatorView.Custom2Checked
        Get
            Return rdoCustom2.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoCustom2.Checked = value
        End Set
    End Property


    Public Property ExpiratoryCustom3NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryCustom3NumericUpDown
        Get
            Return CDbl(nudExpiratoryCustom3.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryCustom3.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryCustom3NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryCustom3NumericUpDown
        Get
            Return CDbl(nudInspiratoryCustom3.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryCustom3.Value = CDec(value)
        End Set
    End Property

    Public Property Custom3Checked() As Boolean Implements IGasCalculatorView.Custom3Checked
        Get
            Return rdoCustom3.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoCustom3.Checked = value
        End Set
    End Property


    Public Property ExpiratoryCustom4NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryCustom4NumericUpDown
        Get
            Return CDbl(nudExpiratoryCustom4.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryCustom4.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryCustom4NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryCustom4NumericUpDown
        Get
            Return CDbl(nudInspiratoryCustom4.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryCustom4.Value = CDec(value)
        End Set
    End Property

    Public Property Custom4Checked() As Boolean Implements IGasCalculatorView.Custom4Checked
        Get
            Return rdoCustom4.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoCustom4.Checked = value
        End Set
    End Property


    Public Property ExpiratoryCustom5NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryCustom5NumericUpDown
        Get
            Return CDbl(nudExpiratoryCustom5.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryCustom5.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryCustom5NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryCustom5NumericUpDown
        Get
            Return CDbl(nudInspiratoryCustom5.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryCustom5.Value = CDec(value)
        End Set
    End Property

    Public Property Custom5Checked() As Boolean Implements IGasCalculatorView.Custom5Checked
        Get
            Return rdoCustom5.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoCustom5.Checked = value
        End Set
    End Property


    Public Property ExpiratoryCustom6NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryCustom6NumericUpDown
        Get
            Return CDbl(nudExpiratoryCustom6.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryCustom6.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryCustom6NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryCustom6NumericUpDown
        Get
            Return CDbl(nudInspiratoryCustom6.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryCustom6.Value = CDec(value)
        End Set
    End Property

    Public Property Custom6Checked() As Boolean Implements IGasCalculatorView.Custom6Checked
        Get
            Return rdoCustom6.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoCustom6.Checked = value
        End Set
    End Property


    Public Property ExpiratoryCustom7NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryCustom7NumericUpDown
        Get
            Return CDbl(nudExpiratoryCustom7.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryCustom7.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryCustom7NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryCustom7NumericUpDown
        Get
            Return CDbl(nudInspiratoryCustom7.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryCustom7.Value = CDec(value)
        End Set
    End Property

    Public Property Custom7Checked() As Boolean Implements IGasCalculatorView.Custom7Checked
        Get
            Return rdoCustom7.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoCustom7.Checked = value
        End Set
    End Property


    Public Property ExpiratoryCustom8NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryCustom8NumericUpDown
        Get
            Return CDbl(nudExpiratoryCustom8.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryCustom8.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryCustom8NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryCustom8NumericUpDown
        Get
            Return CDbl(nudInspiratoryCustom8.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryCustom8.Value = CDec(value)
        End Set
    End Property

    Public Property Custom8Checked() As Boolean Implements IGasCalculatorView.Custom8Checked
        Get
            Return rdoCustom8.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoCustom8.Checked = value
        End Set
    End Property


    Public Property ExpiratoryCustom9NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryCustom9NumericUpDown
        Get
            Return CDbl(nudExpiratoryCustom9.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryCustom9.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryCustom9NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryCustom9NumericUpDown
        Get
            Return CDbl(nudInspiratoryCustom9.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryCustom9.Value = CDec(value)
        End Set
    End Property

    Public Property Custom9Checked() As Boolean Implements IGasCalculatorView.Custom9Checked
        Get
            Return rdoCustom9.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoCustom9.Checked = value
        End Set
    End Property


    ''' <summary>
    ''' Helium uses the same expiratory, inspiratory and radio trio as the custom slots.
    ''' </summary>
    Public Property ExpiratoryHeNumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryHeNumericUpDown
        Get
            Return CDbl(nudExpiratoryHe.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryHe.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryHeNumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryHeNumericUpDown
        Get
            Return CDbl(nudInspiratoryHe.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryHe.Value = CDec(value)
        End Set
    End Property

    Public Property HeCheckedValue() As Boolean Implements PlugInPresenter.IGasCalculatorView.HeCheckedValue
        Get
            Return rdoHe.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoHe.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Humidity has only expiratory and inspiratory values and no radio button, so the presenter
    ''' cannot select it the way it selects a gas.
    ''' </summary>
    Public Property ExpiratoryHumidityNumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryHumidityNumericUpDown
        Get
            Return CDbl(nudExpiratoryHumidity.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryHumidity.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryHumidityNumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryHumidityNumericUpDown
        Get
            Return CDbl(nudInspiratoryHumidity.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryHumidity.Value = CDec(value)
        End Set
    End Property


    ''' <summary>
    ''' Nitrogen follows the gas pattern, with two numeric values and a selection radio button.
    ''' </summary>
    Public Property ExpiratoryN2NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryN2NumericUpDown
        Get
            Return CDbl(nudExpiratoryN2.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryN2.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryN2NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryN2NumericUpDown
        Get
            Return CDbl(nudInspiratoryN2.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryN2.Value = CDec(value)
        End Set
    End Property

    Public Property N2CheckedValue() As Boolean Implements PlugInPresenter.IGasCalculatorView.N2CheckedValue
        Get
            Return rdoN2.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoN2.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Nitrous oxide follows the same gas pattern.
    ''' </summary>
    Public Property ExpiratoryN2ONumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryN2ONumericUpDown
        Get
            Return CDbl(nudExpiratoryN2O.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryN2O.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryN2ONumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryN2ONumericUpDown
        Get
            Return CDbl(nudInspiratoryN2O.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryN2O.Value = CDec(value)
        End Set
    End Property

    Public Property N2OCheckedValue() As Boolean Implements PlugInPresenter.IGasCalculatorView.N2OCheckedValue
        Get
            Return rdoN2O.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoN2O.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Oxygen follows the same gas pattern.
    ''' </summary>
    Public Property ExpiratoryO2NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryO2NumericUpDown
        Get
            Return CDbl(nudExpiratoryO2.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryO2.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryO2NumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryO2NumericUpDown
        Get
            Return CDbl(nudInspiratoryO2.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryO2.Value = CDec(value)
        End Set
    End Property

    Public Property O2CheckedValue() As Boolean Implements PlugInPresenter.IGasCalculatorView.O2CheckedValue
        Get
            Return rdoO2.Checked
        End Get
        Set(ByVal value As Boolean)
            rdoO2.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Temperature, like humidity, is a pair of numeric values with no selection radio button.
    ''' </summary>
    Public Property ExpiratoryTemperatureNumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryTemperatureNumericUpDown
        Get
            Return CDbl(nudExpiratoryTemperature.Value)
        End Get
        Set(ByVal value As Double)
            nudExpiratoryTemperature.Value = CDec(value)
        End Set
    End Property

    Public Property InspiratoryTemperatureNumericUpDown() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryTemperatureNumericUpDown
        Get
            Return CDbl(nudInspiratoryTemperature.Value)
        End Get
        Set(ByVal value As Double)
            nudInspiratoryTemperature.Value = CDec(value)
        End Set
    End Property


    ''' <summary>
    ''' Viscosity is held in a text box, so the getter parses the displayed text with CDbl under the
    ''' current culture. Empty or non-numeric text makes CDbl throw InvalidCastException. Because
    ''' the setter rounds, reading the value back returns the rounded figure rather than the value
    ''' that was set.
    ''' </summary>
    Public Property ExpiratoryViscosityTextBox() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryViscosityTextBox
        Get
            Return CDbl(txtExpiratoryViscosity.Text)
        End Get
        Set(ByVal value As Double)
            ' FormatNumber with 1 decimal place turns 184.27 into "184.3". TriState.True keeps the
            ' leading zero, so 0.5 shows as "0.5", not ".5". Digit grouping follows the culture
            ' default, so 1234.56 becomes "1,234.6" under an English culture, which CDbl parses
            ' back as 1234.6.
            txtExpiratoryViscosity.Text = FormatNumber(value, 1, TriState.True, TriState.UseDefault, TriState.UseDefault)
        End Set
    End Property

    Public Property InspiratoryViscosityTextBox() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryViscosityTextBox
        Get
            Return CDbl(txtInspiratoryViscosity.Text)
        End Get
        Set(ByVal value As Double)
            ' The inspiratory viscosity box uses the same one-decimal formatting, so both
            ' viscosity boxes always show the same precision.
            txtInspiratoryViscosity.Text = FormatNumber(value, 1, TriState.True, TriState.UseDefault, TriState.UseDefault)
        End Set
    End Property

    ''' <summary>
    ''' Molecular weight uses the same text-box round trip but with 2 decimal places; for example,
    ''' 28.9644 is shown as "28.96" and reads back as 28.96.
    ''' </summary>
    Public Property ExpiratoryMolecularWeightTextBox() As Double Implements PlugInPresenter.IGasCalculatorView.ExpiratoryMolecularWeightTextBox
        Get
            Return CDbl(txtExpiratoryMolecularWeight.Text)
        End Get
        Set(ByVal value As Double)
            txtExpiratoryMolecularWeight.Text = FormatNumber(value, 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
        End Set
    End Property

    Public Property InspiratoryMolecularWeightTextBox() As Double Implements PlugInPresenter.IGasCalculatorView.InspiratoryMolecularWeightTextBox
        Get
            Return CDbl(txtInspiratoryMolecularWeight.Text)
        End Get
        Set(ByVal value As Double)
            txtInspiratoryMolecularWeight.Text = FormatNumber(value, 2, TriState.True, TriState.UseDefault, TriState.UseDefault)
        End Set
    End Property


    ''' <summary>
    ''' Despite being a property, the setter appends rather than replaces: every assignment adds one
    ''' more item, and duplicate pairs are not checked. The getter casts SelectedItem; when nothing
    ''' is selected, SelectedItem is Nothing and VB converts it to a default KeyValuePair whose Key
    ''' and Value are both Nothing.
    ''' </summary>
    Public Property BlendGasCombo() As KeyValuePair(Of String, String) Implements IGasCalculatorView.BlendGasCombo
        Get
            Return CType(cboBlendGas.SelectedItem, KeyValuePair(Of String, String))
        End Get
        Set(ByVal value As KeyValuePair(Of String, String))
            ' DisplayMember "Value" makes the list show the pair's Value text instead of "[key,
            ' value]", and ValueMember "Key" ties the hidden identifier to each entry. These are
            ' reassigned on every add, which leaves them unchanged after the first call.
            cboBlendGas.DisplayMember = "Value"
            cboBlendGas.ValueMember = "Key"
            cboBlendGas.Items.Add(value)
        End Set
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' Used for Rename Blend gas option
    ''' </summary>
    Private Sub btnEditBlendGas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditBlendGas.Click
        ' The button acts as a two-state toggle whose caption chooses the branch. An Edit click
        ' opens the combo for typing and records which entry is being renamed. A Save click writes
        ' the typed name into that entry, rebuilds the list and updates the preference entity.
        Try
            ' Both sides of the comparison go through the same Translate call, so the current
            ' caption is matched against the Edit text in the same translated form whatever
            ' language is active.
            If commonClassObject.LanguageSet.Translate("VTPlus", btnEditBlendGas.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") Then
                ' DropDown style makes the combo's text editable, so the user can type the new
                ' name directly over the selected entry.
                cboBlendGas.DropDownStyle = ComboBoxStyle.DropDown
                ' Disabling the button while typing stops a second Edit click from overwriting the
                ' recorded index and key mid-edit.
                btnEditBlendGas.Enabled = False
                cboBlendGas.Focus()
                ' The index and key are snapshotted here so that the Save branch renames the entry
                ' that was selected when editing began, even if blendSelectedIndex changes in the
                ' meantime.
                blendEditIndex = blendSelectedIndex
                blendEditItemKey = blendSelectedItemKey
            ElseIf commonClassObject.LanguageSet.Translate("VTPlus", btnEditBlendGas.Text) = commonClassObject.LanguageSet.Translate("VTPlus", "Save") Then
                ' Both arrays get upper bound Count - 1. With an empty combo that bound is -1,
                ' which gives empty arrays, so both loops are skipped and nothing is re-added.
                Dim strKeys(cboBlendGas.Items.Count - 1) As String
                Dim strValues(cboBlendGas.Items.Count - 1) As String
                Dim cnt As Integer = 0
                For cnt = 0 To cboBlendGas.Items.Count - 1
                    ' Items.Item returns Object, so .key and .value are resolved by late binding
                    ' at run time; VB's case-insensitive member lookup maps them onto the pair's
                    ' Key and Value.
                    strKeys(cnt) = cboBlendGas.Items.Item(cnt).key
                    ' Only the entry at blendEditIndex takes the typed text, and every other entry
                    ' keeps its stored name. For example, with items (A,"Air") and (B,"Mix"),
                    ' blendEditIndex 1 and typed text "Helox", the values become "Air" and "Helox"
                    ' while the keys stay A and B.
                    If cnt = blendEditIndex Then
                        strValues(cnt) = cboBlendGas.Text
                    Else
                        strValues(cnt) = cboBlendGas.Items.Item(cnt).value
                    End If
                Next
                ' KeyValuePair is immutable, so an entry cannot be renamed in place; instead the
                ' list is cleared and rebuilt. Clearing also resets the combo's selection. Keys
                ' and order are kept, and each new pair goes in through the BlendGasCombo setter.
                cboBlendGas.Items.Clear()
                cnt = 0
                For cnt = 0 To strValues.Length - 1
                    ' Each assignment appends one pair, because the setter adds rather than
                    ' replaces; this loop therefore restores the full list in its original order.
                    BlendGasCombo = New KeyValuePair(Of String, String)(strKeys(cnt), strValues(cnt))
                Next
                ' Restoring the Edit caption and re-enabling the button returns the toggle to its
                ' starting state for the next rename.
                btnEditBlendGas.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
                btnEditBlendGas.Enabled = True
                ' The new name is copied into the preference entity only when the key recorded at
                ' Edit time still matches the ListValueID at the same index. This guards against
                ' the combo index and the preference list pointing at different entries.
                If blendEditItemKey = gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.BlendGas.ListValue(blendEditIndex).ListValueID Then
                    ' cboBlendGas.Text still holds the typed name at this point, so the preference
                    ' entry receives the same string that was written into the rebuilt list.
                    gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.BlendGas.ListValue(blendEditIndex).DisplayName = cboBlendGas.Text
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            ' All three handlers log the same message with a timestamp and the stack trace, then
            ' rethrow with a bare Throw, which keeps the original stack. The more specific
            ' GasFlowAnalyzerException and COMException must stay before the general Exception
            ' handler, or they would never be reached.
            LogClass.LogMessages(Me, "Exception while renaming the Blend Gas's name." & Date.Now.ToString(CultureInfo.CurrentCulture) & Environment.NewLine & " " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch com As COMException
            ' COM failures are logged separately but handled exactly as the other two cases: the
            ' message is written and the exception is rethrown to the caller.
            LogClass.LogMessages(Me, "Exception while renaming the Blend Gas's name." & Date.Now.ToString(CultureInfo.CurrentCulture) & Environment.NewLine & " " & com.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            ' Any other exception is logged and rethrown as well, so a failed rename still reaches
            ' the caller after it has been recorded.
            LogClass.LogMessages(Me, "Exception while renaming the Blend Gas's name." & Date.Now.ToString(CultureInfo.CurrentCulture) & Environment.NewLine & " " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
#End Region
End Class

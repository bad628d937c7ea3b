Imports PlugInPresenter
Imports System.Math
Imports PlugInDTO
Imports DVP_Resources
Imports AnsurTypeLib
Imports System.Windows.Forms

Partial Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements IGasCalculatorView

    Friend WithEvents btnUserGas8 As System.Windows.Forms.Button
    Friend WithEvents btnUserGas7 As System.Windows.Forms.Button
    Friend WithEvents btnUserGas6 As System.Windows.Forms.Button
    Friend WithEvents btnUserGas4 As System.Windows.Forms.Button
    Friend WithEvents btnUserGas3 As System.Windows.Forms.Button
    Friend WithEvents btnUserGas2 As System.Windows.Forms.Button
    Friend WithEvents CboSelectGasUserGas2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblViscosityInterceptUserGas1 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUserGas1 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularWeightUserGas1 As System.Windows.Forms.Label
    Friend WithEvents lblSelectGasUserGas1 As System.Windows.Forms.Label
    Friend WithEvents nudMolecularWeightUserGas2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityCoEfficientUserGas2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityInterceptUserGas2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblViscosityInterceptUnitUserGas2 As System.Windows.Forms.Label
    Friend WithEvents lblViscosityInterceptUserGas2 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUserGas2 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularWeightUserGas2 As System.Windows.Forms.Label
    Friend WithEvents lblSelectGasUserGas2 As System.Windows.Forms.Label
    Friend WithEvents gbUserGas5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnUserGas5 As System.Windows.Forms.Button
    Friend WithEvents lblViscosityInterceptUnitUserGas5 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUnitUserGas5 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularUnitUserGas5 As System.Windows.Forms.Label
    Friend WithEvents nudViscosityInterceptUserGas5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityCoEfficientUserGas5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMolecularWeightUserGas5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CboSelectGasUserGas5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelectGasUserGas5 As System.Windows.Forms.Label
    Friend WithEvents lblSelectGasUserGas3 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUnitUserGas2 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularUnitUserGas2 As System.Windows.Forms.Label
    Friend WithEvents lblSelectGasUserGas4 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularWeightUserGas5 As System.Windows.Forms.Label

    Friend WithEvents lblSelectGasUserGas7 As System.Windows.Forms.Label
    Friend WithEvents lblSelectGasUserGas6 As System.Windows.Forms.Label
    Friend WithEvents lblSelectGasUserGas10 As System.Windows.Forms.Label
    Friend WithEvents lblSelectGasUserGas9 As System.Windows.Forms.Label
    Friend WithEvents lblSelectGasUserGas8 As System.Windows.Forms.Label
    Friend WithEvents lblViscosityInterceptUserGas5 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUserGas5 As System.Windows.Forms.Label
    Friend WithEvents btnUserGas9 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblExpPercent As Label
    Friend WithEvents lblInspPercent As Label
    Public WriteOnly Property N2ButtonName() As String Implements IGasCalculatorView.N2ButtonName
        Set(ByVal value As String)
            rdoN2.Text = value
        End Set
    End Property

    Public WriteOnly Property BlendGasLabel() As String Implements IGasCalculatorView.BlendGasLabel
        Set(ByVal value As String)
            lblBlendGas.Text = value
        End Set
    End Property

    Public WriteOnly Property CO2ButtonName() As String Implements IGasCalculatorView.CO2ButtonName
        Set(ByVal value As String)
            rdoCO2.Text = value
        End Set
    End Property

    Public WriteOnly Property Custom10ButtonName() As String Implements IGasCalculatorView.Custom10ButtonName
        Set(ByVal value As String)
            rdoCustom10.Text = value
        End Set
    End Property

    Public WriteOnly Property Custom1ButtonName() As String Implements IGasCalculatorView.Custom1ButtonName
        Set(ByVal value As String)
            rdoCustom1.Text = value
        End Set
    End Property

    Public WriteOnly Property Custom2ButtonName() As String Implements IGasCalculatorView.Custom2ButtonName
        Set(ByVal value As String)
            rdoCustom2.Text = value
        End Set
    End Property

    Public WriteOnly Property Custom3ButtonName() As String Implements IGasCalculatorView.Custom3ButtonName
        Set(ByVal value As String)
            rdoCustom3.Text = value
        End Set
    End Property

    Public WriteOnly Property Custom4ButtonName() As String Implements IGasCalculatorView.Custom4ButtonName
        Set(ByVal value As String)
            rdoCustom4.Text = value
        End Set
    End Property

    Public WriteOnly Property Custom5ButtonName() As String Implements IGasCalculatorView.Custom5ButtonName
        Set(ByVal value As String)
            rdoCustom5.Text = value
        End Set
    End Property

    Public WriteOnly Property Custom6ButtonName() As String Implements IGasCalculatorView.Custom6ButtonName
        Set(ByVal value As String)
            rdoCustom6.Text = value
        End Set
    End Property

    Public WriteOnly Property Custom7ButtonName() As String Implements IGasCalculatorView.Custom7ButtonName
        Set(ByVal value As String)
            rdoCustom7.Text = value
        End Set
    End Property

    Public WriteOnly Property Custom8ButtonName() As String Implements IGasCalculatorView.Custom8ButtonName
        Set(ByVal value As String)
            rdoCustom8.Text = value
        End Set
    End Property

    Public WriteOnly Property Custom9ButtonName() As String Implements IGasCalculatorView.Custom9ButtonName
        Set(ByVal value As String)
            rdoCustom9.Text = value
        End Set
    End Property

    Public WriteOnly Property HEButtonName() As String Implements IGasCalculatorView.HEButtonName
        Set(ByVal value As String)
            rdoHe.Text = value
        End Set
    End Property

    Public WriteOnly Property HumidityLabel() As String Implements IGasCalculatorView.HumidityLabel
        Set(ByVal value As String)
            lblHumidity.Text = value
        End Set
    End Property


    Public WriteOnly Property MolecularWeight10Label() As String Implements IGasCalculatorView.MolecularWeight10Label
        Set(ByVal value As String)
            lblMolecularWeightUserGas10.Text = value
        End Set
    End Property

    Public WriteOnly Property MolecularWeight1Label() As String Implements IGasCalculatorView.MolecularWeight1Label
        Set(ByVal value As String)
            lblMolecularWeightUserGas1.Text = value
        End Set
    End Property

    Public WriteOnly Property MolecularWeight2Label() As String Implements IGasCalculatorView.MolecularWeight2Label
        Set(ByVal value As String)
            lblMolecularWeightUserGas2.Text = value
        End Set
    End Property

    Public WriteOnly Property MolecularWeight3Label() As String Implements IGasCalculatorView.MolecularWeight3Label
        Set(ByVal value As String)
            lblMolecularWeightUserGas3.Text = value
        End Set
    End Property

    Public WriteOnly Property MolecularWeight4Label() As String Implements IGasCalculatorView.MolecularWeight4Label
        Set(ByVal value As String)
            lblMolecularWeightUserGas4.Text = value
        End Set
    End Property

    Public WriteOnly Property MolecularWeight5Label() As String Implements IGasCalculatorView.MolecularWeight5Label
        Set(ByVal value As String)
            lblMolecularWeightUserGas5.Text = value
        End Set
    End Property

    Public WriteOnly Property MolecularWeight6Label() As String Implements IGasCalculatorView.MolecularWeight6Label
        Set(ByVal value As String)
            lblMolecularWeightUserGas6.Text = value
        End Set
    End Property

    Public WriteOnly Property MolecularWeight7Label() As String Implements IGasCalculatorView.MolecularWeight7Label
        Set(ByVal value As String)
            lblMolecularWeightUserGas7.Text = value
        End Set
    End Property

    Public WriteOnly Property MolecularWeight8Label() As String Implements IGasCalculatorView.MolecularWeight8Label
        Set(ByVal value As String)
            lblMolecularWeightUserGas8.Text = value
        End Set
    End Property

    Public WriteOnly Property MolecularWeight9Label() As String Implements IGasCalculatorView.MolecularWeight9Label
        Set(ByVal value As String)
            lblMolecularWeightUserGas9.Text = value
        End Set
    End Property

    Public WriteOnly Property MolecularWeightLabel() As String Implements IGasCalculatorView.MolecularWeightLabel
        Set(ByVal value As String)
            lblMoleWeight.Text = value
        End Set
    End Property

    Public WriteOnly Property N2OButtonName() As String Implements IGasCalculatorView.N2OButtonName
        Set(ByVal value As String)
            rdoN2O.Text = value
        End Set
    End Property

    Public WriteOnly Property O2ButtonName() As String Implements IGasCalculatorView.O2ButtonName
        Set(ByVal value As String)
            rdoO2.Text = value
        End Set
    End Property

    Public WriteOnly Property TemperatureLabel() As String Implements IGasCalculatorView.TemperatureLabel
        Set(ByVal value As String)
            lblTemperature.Text = value
        End Set
    End Property

End Class

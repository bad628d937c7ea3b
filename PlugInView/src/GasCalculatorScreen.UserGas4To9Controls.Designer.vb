Partial Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form

    Friend WithEvents CboSelectGasUserGas9 As System.Windows.Forms.ComboBox
    Friend WithEvents gbUserGas8 As System.Windows.Forms.GroupBox
    Friend WithEvents lblViscosityInterceptUnitUserGas8 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUnitUserGas8 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularUnitUserGas8 As System.Windows.Forms.Label
    Friend WithEvents nudMolecularWeightUserGas8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityInterceptUserGas8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityCoEfficientUserGas8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblViscosityInterceptUserGas8 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUserGas8 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularWeightUserGas8 As System.Windows.Forms.Label
    Friend WithEvents CboSelectGasUserGas8 As System.Windows.Forms.ComboBox
    Friend WithEvents gbUserGas7 As System.Windows.Forms.GroupBox
    Friend WithEvents lblViscosityInterceptUnitUserGas7 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUnitUserGas7 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularUnitUserGas7 As System.Windows.Forms.Label
    Friend WithEvents nudViscosityInterceptUserGas7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityCoEfficientUserGas7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMolecularWeightUserGas7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblViscosityInterceptUserGas7 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUserGas7 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularWeightUserGas7 As System.Windows.Forms.Label
    Friend WithEvents CboSelectGasUserGas7 As System.Windows.Forms.ComboBox
    Friend WithEvents gbUserGas6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblViscosityInterceptUnitUserGas6 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUnitUserGas6 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularUnitUserGas6 As System.Windows.Forms.Label
    Friend WithEvents nudViscosityInterceptUserGas6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityCoEfficientUserGas6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblViscosityInterceptUserGas6 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUserGas6 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularWeightUserGas6 As System.Windows.Forms.Label
    Friend WithEvents CboSelectGasUserGas6 As System.Windows.Forms.ComboBox
    Friend WithEvents gbUserGas4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblViscosityInterceptUnitUserGas4 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUnitUserGas4 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularUnitUserGas4 As System.Windows.Forms.Label
    Friend WithEvents nudViscosityInterceptUserGas4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudViscosityCoEfficientUserGas4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMolecularWeightUserGas4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblViscosityInterceptUserGas4 As System.Windows.Forms.Label
    Friend WithEvents lblViscositycoefficientUserGas4 As System.Windows.Forms.Label
    Friend WithEvents lblMolecularWeightUserGas4 As System.Windows.Forms.Label
    Friend WithEvents CboSelectGasUserGas4 As System.Windows.Forms.ComboBox
End Class

Partial Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

    Friend WithEvents nudInspiratoryCustom5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoCustom5 As System.Windows.Forms.RadioButton
    Friend WithEvents nudExpiratoryCustom4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryCustom4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoCustom4 As System.Windows.Forms.RadioButton
    Friend WithEvents nudExpiratoryCustom2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryCustom2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoCustom2 As System.Windows.Forms.RadioButton
    Friend WithEvents nudExpiratoryCustom3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryCustom3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoCustom3 As System.Windows.Forms.RadioButton
    Friend WithEvents nudExpiratoryCustom1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryCustom1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoCustom1 As System.Windows.Forms.RadioButton
    Friend WithEvents nudExpiratoryN2O As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryN2O As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudExpiratoryHe As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryHe As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudExpiratoryCO2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryCO2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudExpiratoryO2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryO2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudExpiratoryN2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryN2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoN2O As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHe As System.Windows.Forms.RadioButton
    Friend WithEvents rdoCO2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoO2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoN2 As System.Windows.Forms.RadioButton
    Friend WithEvents lblBalanceGas As System.Windows.Forms.Label
    Friend WithEvents lblExpiratory As System.Windows.Forms.Label
    Friend WithEvents lblInspiratory As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lnklblAdd6 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnEditBlendGas As System.Windows.Forms.Button
    Friend WithEvents btnUserGas1 As System.Windows.Forms.Button
    Friend WithEvents gbUserGas2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnUserGas10 As System.Windows.Forms.Button
#End Region
End Class

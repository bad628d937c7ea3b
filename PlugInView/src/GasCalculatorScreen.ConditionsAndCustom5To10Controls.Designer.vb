Partial Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Friend WithEvents nudMolecularWeightUserGas6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblTemperature As System.Windows.Forms.Label
    Friend WithEvents lblExpiratoryViscosityUnit As System.Windows.Forms.Label
    Friend WithEvents lblViscosity As System.Windows.Forms.Label
    Friend WithEvents lblMoleWeight As System.Windows.Forms.Label
    Friend WithEvents lblExpiratoryMolecularUnit As System.Windows.Forms.Label
    Friend WithEvents lblHumidity As System.Windows.Forms.Label
    Friend WithEvents nudInspiratoryTemperature As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInspriratoryMolecualrUnit As System.Windows.Forms.Label
    Friend WithEvents txtExpiratoryMolecularWeight As System.Windows.Forms.TextBox
    Friend WithEvents lblInspiratoryHumidityUnit As System.Windows.Forms.Label
    Friend WithEvents txtExpiratoryViscosity As System.Windows.Forms.TextBox
    Friend WithEvents lblInspiratoryTemperatureUnit As System.Windows.Forms.Label
    Friend WithEvents nudExpiratoryTemperature As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudExpiratoryHumidity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInspiratoryViscosityUnit As System.Windows.Forms.Label
    Friend WithEvents lblExpiratoryHumidityUnit As System.Windows.Forms.Label
    Friend WithEvents nudInspiratoryHumidity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblExpiratoryTemperatureUnit As System.Windows.Forms.Label
    Friend WithEvents txtInspiratoryViscosity As System.Windows.Forms.TextBox
    Friend WithEvents txtInspiratoryMolecularWeight As System.Windows.Forms.TextBox
    Friend WithEvents cboBlendGas As System.Windows.Forms.ComboBox
    Friend WithEvents lblBlendGas As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlBalanceGases As System.Windows.Forms.Panel
    Friend WithEvents nudExpiratoryCustom10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryCustom10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoCustom10 As System.Windows.Forms.RadioButton
    Friend WithEvents nudExpiratoryCustom9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryCustom9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoCustom9 As System.Windows.Forms.RadioButton
    Friend WithEvents nudExpiratoryCustom8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryCustom8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoCustom8 As System.Windows.Forms.RadioButton
    Friend WithEvents nudExpiratoryCustom7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryCustom7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoCustom7 As System.Windows.Forms.RadioButton
    Friend WithEvents nudExpiratoryCustom6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInspiratoryCustom6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdoCustom6 As System.Windows.Forms.RadioButton
    Friend WithEvents nudExpiratoryCustom5 As System.Windows.Forms.NumericUpDown

#End Region

End Class

Partial Class CustomSetupView
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents pnlCustomSecreen As System.Windows.Forms.Panel
    Friend WithEvents lstCustomSetupList As System.Windows.Forms.ListBox
    Friend WithEvents gbLTTestSettings As System.Windows.Forms.GroupBox
    Friend WithEvents gbLTDeviceSelection As System.Windows.Forms.GroupBox
    Friend WithEvents chkLTListBoxPressurePort As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblLTPressurePort As System.Windows.Forms.Label
    Friend WithEvents gbLTExecutionTime As System.Windows.Forms.GroupBox
    Friend WithEvents tbLTExecutionSlider As System.Windows.Forms.TrackBar
    Friend WithEvents chkLTIndefinite As System.Windows.Forms.CheckBox
    Friend WithEvents lblLTExecutionMinute As System.Windows.Forms.Label
    Friend WithEvents txtLTExecutionMinute As System.Windows.Forms.TextBox
    Friend WithEvents txtLTExecutionHours As System.Windows.Forms.TextBox
    Friend WithEvents lblLTTestDuration As System.Windows.Forms.Label
    Friend WithEvents gbFBGraphSettings As System.Windows.Forms.GroupBox
    Friend WithEvents gbFBTrendSetting As System.Windows.Forms.GroupBox

    Friend WithEvents chkFBTrendGraph As System.Windows.Forms.CheckBox
    Friend WithEvents lblFBSamplingMinute As System.Windows.Forms.Label
    Friend WithEvents txtFBSamplingSeconds As System.Windows.Forms.TextBox
    Friend WithEvents txtFBSamplingMinute As System.Windows.Forms.TextBox
    Friend WithEvents nudFBNoOfBreath As System.Windows.Forms.NumericUpDown
    Friend WithEvents rdbFBNumberOfbreath As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFBSamplingPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents lblFBSamplingSeconds As System.Windows.Forms.Label
    Friend WithEvents gbFBStackedVolumeSetting As System.Windows.Forms.GroupBox

    Friend WithEvents lblFBStackedVolumeCalculatedFor As System.Windows.Forms.Label
    Friend WithEvents chkFBStackedVolumeList As System.Windows.Forms.CheckedListBox
    Friend WithEvents nudFBBreathStack As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkFBBreathToStack As System.Windows.Forms.CheckBox
    Friend WithEvents gbFBParameterSettings As System.Windows.Forms.GroupBox

    Friend WithEvents dgvFBStandardParameters As System.Windows.Forms.DataGridView
    Friend WithEvents cboFBLimitsApply As System.Windows.Forms.ComboBox
    Friend WithEvents lblFBLimitsApply As System.Windows.Forms.Label
    Friend WithEvents cboFBParameterView As System.Windows.Forms.ComboBox
    Friend WithEvents lblFBParameterView As System.Windows.Forms.Label
    Friend WithEvents lblFBPredefinedSettings As System.Windows.Forms.Label
    Friend WithEvents cboFBPredefiendSettings As System.Windows.Forms.ComboBox
    Friend WithEvents dgvFBParameterView As System.Windows.Forms.DataGridView
    Friend WithEvents gbLTParameterSetting As System.Windows.Forms.GroupBox
End Class

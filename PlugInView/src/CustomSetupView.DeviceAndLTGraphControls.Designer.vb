Partial Class CustomSetupView
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents dgvLTParametergrid As System.Windows.Forms.DataGridView
    Friend WithEvents gbFBTestSettings As System.Windows.Forms.GroupBox
    Friend WithEvents gbFBTestExecution As System.Windows.Forms.GroupBox
    Friend WithEvents chkFBIndefinite As System.Windows.Forms.CheckBox
    Friend WithEvents lblFBTestDuration As System.Windows.Forms.Label
    Friend WithEvents gbFBDeviceSetting As System.Windows.Forms.GroupBox
    Friend WithEvents nudFBBreathDetectThreshold As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFBBreathDetectThreshold As System.Windows.Forms.Label
    Friend WithEvents chkFBVTMZeroingMode As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblFBVTMZeroMode As System.Windows.Forms.Label
    Friend WithEvents chkFBListBoxBreathDetectionMode As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblFBVTMTidalVolume As System.Windows.Forms.Label
    Friend WithEvents chkFBListBoxFlowPort As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkFBListBoxPressurePort As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblFBPressurePort As System.Windows.Forms.Label
    Friend WithEvents lblFBFlowPort As System.Windows.Forms.Label
    Friend WithEvents gbTestGuideSettings As System.Windows.Forms.GroupBox
    Friend WithEvents gbGasSettings As System.Windows.Forms.GroupBox
    Friend WithEvents gbFBVTMobile As System.Windows.Forms.GroupBox
    Friend WithEvents gbFBVTPlus As System.Windows.Forms.GroupBox
    Friend WithEvents lblFBVTZeroMode As System.Windows.Forms.Label
    Friend WithEvents chkFBVTZeroMode As System.Windows.Forms.CheckedListBox
    Friend WithEvents chkFBVTTidalVolume As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblFBVTTidalVolume As System.Windows.Forms.Label
    Friend WithEvents chkFBVTMTidalVolume As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblFBBreathDetectionMode As System.Windows.Forms.Label
    Friend WithEvents nudLTComplianceValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLTComplianceText As System.Windows.Forms.Label
    Friend WithEvents lblLTComplianceUnit As System.Windows.Forms.Label
    Friend WithEvents gbLTGraphSetting As System.Windows.Forms.GroupBox
    Friend WithEvents gbLTTrendSetting As System.Windows.Forms.GroupBox
    Friend WithEvents chkLTTrendGraph As System.Windows.Forms.CheckBox
    Friend WithEvents lblLTSamplingMinute As System.Windows.Forms.Label
    Friend WithEvents txtLTSamplingSeconds As System.Windows.Forms.TextBox
    Friend WithEvents txtLTSamplingMinute As System.Windows.Forms.TextBox
    Friend WithEvents rdbLTSamplingPeriod As System.Windows.Forms.RadioButton
End Class

Partial Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
#Region "   Windows Form Designer generated code "

    Friend WithEvents lblLTSamplingSeconds As System.Windows.Forms.Label
    Friend WithEvents cboLTLimitsApply As System.Windows.Forms.ComboBox
    Friend WithEvents lblLTLimitsApply As System.Windows.Forms.Label
    Friend WithEvents helpPanel As System.Windows.Forms.Panel
    Friend WithEvents informationIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblLTTestExecutionSeconds As System.Windows.Forms.Label
    Friend WithEvents txtLTTextExecutionSeconds As System.Windows.Forms.TextBox
    Friend WithEvents lblLTExecutionHours As System.Windows.Forms.Label
    Friend WithEvents lblLTTrendHoursLabel As System.Windows.Forms.Label
    Friend WithEvents txtLTTrendMinutesValue As System.Windows.Forms.TextBox
    Friend WithEvents txtLTTrendHoursValue As System.Windows.Forms.TextBox
    Friend WithEvents lblLTTrendMinutesLabel As System.Windows.Forms.Label
    Friend WithEvents chkLTTrendTimeTitle As System.Windows.Forms.CheckBox
    Friend WithEvents lblFBTrendHoursLabel As System.Windows.Forms.Label
    Friend WithEvents txtFBTrendMinutesValue As System.Windows.Forms.TextBox
    Friend WithEvents lblFBTrendMinutesLabel As System.Windows.Forms.Label
    Friend WithEvents chkFBTrendTimeTitle As System.Windows.Forms.CheckBox
    Friend WithEvents txtFBTrendHoursValue As System.Windows.Forms.TextBox
    Friend WithEvents txtHelpText As System.Windows.Forms.Label
    Friend WithEvents lblFBBreathDetectThresholdUnit As System.Windows.Forms.Label
    Friend WithEvents txtLTTrendSecondsValue As System.Windows.Forms.TextBox
    Friend WithEvents lblLTTrendSecondsLabel As System.Windows.Forms.Label
    Friend WithEvents txtFBTrendSecondsValue As System.Windows.Forms.TextBox
    Friend WithEvents lblFBTrendSecondsLabel As System.Windows.Forms.Label
    Friend WithEvents chkAutoAdvance As System.Windows.Forms.CheckBox
    Friend WithEvents chkNAButton As System.Windows.Forms.CheckBox
    Friend WithEvents chkSkipButton As System.Windows.Forms.CheckBox
    Friend WithEvents txtFBTestExecutionHours As System.Windows.Forms.TextBox
    Friend WithEvents lblFBTestExecutionHours As System.Windows.Forms.Label
    Friend WithEvents txtFBTestExecutionSeconds As System.Windows.Forms.TextBox
    Friend WithEvents lblFBTestExecutionSeconds As System.Windows.Forms.Label
    Friend WithEvents txtFBTestExecutionMinutes As System.Windows.Forms.TextBox
    Friend WithEvents lblFBTestExecutionMinutes As System.Windows.Forms.Label
    Friend WithEvents tblFBExecitionSlider As System.Windows.Forms.TrackBar
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents gbVT305LTSetting As System.Windows.Forms.GroupBox
    Friend WithEvents lblVt305LTPressurePort As System.Windows.Forms.Label
    Friend WithEvents chkVT305LTListBoxPressurePort As System.Windows.Forms.CheckedListBox
    Friend WithEvents gbFBVT305 As System.Windows.Forms.GroupBox
    Friend WithEvents lblVT305TidalVolumeLabel As System.Windows.Forms.Label
    Friend WithEvents lblVT305FlowPort As System.Windows.Forms.Label
    Friend WithEvents lblVT305PressurePort As System.Windows.Forms.Label
#End Region
End Class

Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

' Each form and user control that opens without a running test is made as the program makes it and
' shown under Xvfb: its designer, resources and Load run without an exception. (TestGuideScreen opens
' only for a running test: PerformTestTests.)
Public Class FormsShowTests
    Inherits PastTheLicence

    <Theory>
    <InlineData("PreferenceView")> <InlineData("AdvanceView")> <InlineData("GasTypeView")>
    <InlineData("CorrectionModeView")> <InlineData("VT305CorrectionMode")> <InlineData("VT305GasTypeView")>
    <InlineData("GasCalculatorScreen")> <InlineData("CustomSetupView")> <InlineData("frmExpectedResultView")>
    <InlineData("FullScreenView")> <InlineData("FullScreenViewMenuView")> <InlineData("TrendView")>
    <InlineData("ToolbarView")> <InlineData("TestResultView")> <InlineData("MinMAxAvgView")>
    <InlineData("HelpView")> <InlineData("DeviceUnderTestView")> <InlineData("NonObtrusiveMsgView")>
    <InlineData("frmGasSettings")> <InlineData("HelpForm")> <InlineData("VT305FilteringOption")>
    <InlineData("VTMobileZeroingMode")> <InlineData("WaitScreen")> <InlineData("frmManualZeroing")>
    <InlineData("frmInvalidParameter")> <InlineData("ResultViewForm")> <InlineData("QueryView")>
    <InlineData("ResultView")> <InlineData("SelectPort")>
    Public Sub OpensAndCloses(ByVal name As String)
        Dim failures As New List(Of Exception)
        Dim handler As ThreadExceptionEventHandler = Sub(sender, e) failures.Add(e.Exception)
        AddHandler Application.ThreadException, handler
        Try
            Dim shown As Form = Nothing
            Select Case name
                Case "GasCalculatorScreen" : shown = New PlugInView.GasCalculatorScreen(New PlugInView.AdvanceView())
                Case "VTMobileZeroingMode" : shown = New PlugInView.VTMobileZeroingMode("Manual")
                Case "CustomSetupView" : shown = New Form : shown.Controls.Add(New PlugInView.CustomSetupView(1000))
                Case "SelectPort"
                    ' Opened by a running test, which has handed the device access the master file's device settings.
                    DeviceAccess.DeviceCommunication.IBEDeviceSettings = CType(Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/DeviceSettings", New PlugInDTO.DeviceSettings), PlugInDTO.DeviceSettings)
                    shown = New PlugInView.SelectPort()
                Case "frmExpectedResultView"
                    ' LimitPresenter.CreateDialog's dialog, docked into the host's window.
                    Dim limits As New PlugInView.frmExpectedResultView()
                    limits.CreateDialog(1000)
                    shown = New Form
                    shown.Show()
                    limits.Dock(shown.Handle.ToInt32)
                    limits.Show()
                Case Else
                    Dim made As Object = Activator.CreateInstance(GetType(PlugInView.PreferenceView).Assembly.GetType("PlugInView." & name, True))
                    shown = TryCast(made, Form)
                    If shown Is Nothing Then shown = New Form : shown.Controls.Add(CType(made, Control))
            End Select
            Using shown
                shown.Show()
                Application.DoEvents()
                Assert.True(shown.Visible)
                shown.Close()
                Application.DoEvents()
            End Using
        Finally
            RemoveHandler Application.ThreadException, handler
        End Try
        Assert.Empty(failures)
    End Sub

End Class

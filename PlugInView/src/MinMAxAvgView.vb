Imports PlugInDTO.BLLConstants
Imports Common

Public Class MinMAxAvgView
    Private WithEvents mccrpTimer As ccrpTimers6.ccrpTimer
    Private WithEvents ctrlHTML As New WebBrowser
    Dim mctlProc As System.Windows.Forms.Control
    Dim deviceConfigurationObject As DeviceAccess.DeviceConfiguration
    Dim commonClassObject As PlugInConstants
    Public Shared ConnectedDevice As String

#Region "EventHandler"
    ''' <summary>
    ''' Shows or hides the status panel and sets the tooltip to name the action the next click will
    ''' perform. It needs commonClassObject, so Initialize must have run first.
    ''' </summary>
    Private Sub btnExpandCollapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpandCollapse.Click
        If SplitContainer1.Panel2Collapsed Then
            SplitContainer1.Panel2Collapsed = False
            ToolTip1.SetToolTip(btnExpandCollapse, commonClassObject.LanguageSet.Translate("VTPlus", "20348::Minimise"))
            ToolTip1.Active = True


        Else
            SplitContainer1.Panel2Collapsed = True
            ToolTip1.SetToolTip(btnExpandCollapse, commonClassObject.LanguageSet.Translate("VTPlus", "20347::Maximise"))
            ToolTip1.Active = True
        End If
    End Sub


#End Region

#Region "Functions"

    ''' <summary>
    ''' Initializes all max mim avg view parameters.
    ''' </summary>
    ''' <param name="iTestDuration"></param>
    ''' <remarks></remarks>
    Public Sub Initialize(ByVal iTestDuration As Long)
        Try
            ' Initialize must run before the button click, the help-icon hover or UpdateTimer,
            ' because those use objects created only here.
            commonClassObject = New PlugInConstants

            ' The browser stays hidden until SetHTMLControl or SetLinkControl puts it in the
            ' description panel.
            ctrlHTML.Visible = False


            'The tool tip text displayed while hovering over minimize button of the GUI
            ToolTip1.SetToolTip(btnExpandCollapse, commonClassObject.LanguageSet.Translate("VTPlus", "20348::Minimise"))

            'Displays tool tip
            ToolTip1.Active = True

            ' UpdateTimer writes ElapsedTime into this object, so each Initialize call starts with
            ' a fresh configuration.
            deviceConfigurationObject = New DeviceAccess.DeviceConfiguration

            'Condition : Under Response Time or Overshoot min max avg view tests if sub test wait time is given -  To display both Elapsed time and Remaining time, if sub test wait time is given.
            If iTestDuration <> 0 Then
                lblElapsedTime.Text = BaseConverter.SecondsToTimeString(0)
                lblRemainingTime.Text = BaseConverter.SecondsToTimeString(iTestDuration)

                'Condition : Under Response Time or Overshoot min max avg view tests if sub test wait time is not given -  elapsed time and remaining time should be invisible if sub test wait time is not given
            ElseIf iTestDuration = 0 Then
                lblElapsedTime.Visible = False
                lblRemainingTime.Visible = False
                lblElapsedTimeLabel.Visible = False
                lblRemainTimeLabel.Visible = False
            End If

            lblCorecMode.Visible = True

            pbHelpCorrUnit.Visible = False
        Catch ex As Common.GasFlowAnalyzerException
            ' A bare Throw rethrows the same exception and keeps its original stack trace after
            ' logging.
            LogError("Exception while Initialising min max avg view", ex.StackTrace)
            'Throw back to top layer 
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while Initialising min max avg view", ex.StackTrace)
            'Throw back to top layer 
            Throw
        Catch ex As Exception
            LogError("Exception while Initialising min max avg view", ex.StackTrace)
            'Throw back to top layer 
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Configures the dialog with the required information
    ''' </summary>
    ''' <param name="parameterName">parameter name</param>
    ''' <param name="paramMin">parameter min value</param>
    ''' <param name="paramMax">parameter max value</param>
    ''' <param name="startTestValue">start test value</param>
    ''' <param name="endTestValue">end test value</param>
    ''' <remarks>Output parameters Updated</remarks>
    Public Sub UpdateParameterDetails(ByVal parameterName As String, ByVal paramMin As String, ByVal paramMax As String, Optional ByVal startTestValue As String = "", Optional ByVal endTestValue As String = "")
        lblMinValue.Text = paramMin
        lblMaxValue.Text = paramMax
        lblParameterName.Text = parameterName
        ' Start and end values default to empty strings, so callers that omit them blank both
        ' pressure labels.
        lblStartPressure.Text = startTestValue
        lblEndPressure.Text = endTestValue
    End Sub

    ''' <summary>
    ''' Updates Elapsed time based on below two conditions
    ''' Sets an processeventobject value an string returned by frequency test
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateTimer(ByVal sElapsedTime As String, ByRef sRemainingTime As String)

        lblElapsedTime.Text = sElapsedTime
        ' The elapsed time is also kept on the device configuration, so readers of that object see
        ' the last shown value.
        deviceConfigurationObject.ElapsedTime = sElapsedTime
        ' sRemainingTime is passed ByRef but only read here.
        lblRemainingTime.Text = sRemainingTime


    End Sub

    ''' <summary>
    ''' Sets the HTML Control
    ''' </summary>
    ''' <param name="sProc">Procedure</param>
    ''' <remarks>Control should be disposed (unsubscribe)</remarks>
    Public Sub SetHTMLControl(ByVal sProc As String)
        Try
            'Hide the textbox
            tbTestDesc.Visible = False

            'Make the webcontrol visible
            ctrlHTML.DocumentText = sProc
            mctlProc = ctrlHTML
            mctlProc.Visible = True
            mctlProc.Dock = DockStyle.Fill
            ' Both setters add the same browser instance to the panel.
            SplitContainer1.Panel1.Controls.Add(mctlProc)
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while SetHTMLControl", ex.StackTrace)
            'Throw back to top layer 
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while SetHTMLControl", ex.StackTrace)
            'Throw back to top layer 
            Throw
        Catch ex As Exception
            LogError("Exception while SetHTMLControl", ex.StackTrace)
            'Throw back to top layer 
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Logging error.
    ''' </summary>
    ''' <param name="text"></param>
    ''' <param name="exception"></param>
    ''' <param name="messageType"></param>
    ''' <remarks></remarks>
    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messageType As Common.EnumMessageType = EnumMessageType.Error)
        Try
            Dim message As New System.Text.StringBuilder
            message.Append(text)
            message.Append(exception)
            'Logging the error
            LogClass.LogMessages(Me, message.ToString, messageType)

        Catch ex As System.Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            'Throw back to top layer 
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Sets the Link control
    ''' </summary>
    ''' <param name="sProc">Link</param>
    ''' <remarks>Control should be disposed (unsubscribe)</remarks>
    Public Sub SetLinkControl(ByVal sProc As String)
        Try

            tbTestDesc.Visible = False


            ' The page loads in the background, so it may not be ready when this method returns.
            ctrlHTML.Navigate(sProc)

            mctlProc = ctrlHTML
            mctlProc.Visible = True
            mctlProc.Dock = DockStyle.Fill
            SplitContainer1.Panel1.Controls.Add(mctlProc)
        Catch ex As Common.GasFlowAnalyzerException
            LogError("Exception while SetLinkControl", ex.StackTrace)
            'Throw back to top layer 
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while SetLinkControl", ex.StackTrace)
            'Throw back to top layer 
            Throw
        Catch ex As Exception
            LogError("Exception while SetLinkControl", ex.StackTrace)
            'Throw back to top layer 
            Throw
        End Try
    End Sub

#End Region

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub pbHelpCorrUnit_MouseHover(sender As Object, e As System.EventArgs) Handles pbHelpCorrUnit.MouseHover
        ' The text is translated on each hover, so it follows the current language set.
        ToolTip1.SetToolTip(pbHelpCorrUnit, commonClassObject.LanguageSet.Translate("VTPlus", "21011::Correction mode/Standard can be seen or selected on VT305 device from its settings menu or config tool"))
    End Sub

End Class

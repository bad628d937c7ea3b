Imports System.Windows.Forms
Imports PlugInDTO
Imports Xunit

' The views' events raised as a user raises them, each reaching the handler that hands it on.
Public Class EventHandlerTests
    Inherits PastTheLicence

    ' The setup a test element hands its setup view (001's ConfigPresenter holds these).
    Public Class Setup
        Implements AnsurTypeLib.IConfigData
        Public Property FullBreathObject As IFullBreathParameterTest
        Public Property LeakTestObject As ILeakTest
        Public Property ContinuousFlowTestObject As IContinuousFlowTest
        Public Property PreferenceObject As IPreference
        Public ReadOnly Property HasDialog As Boolean Implements AnsurTypeLib.IConfigData.HasDialog
        Public Function Clone() As AnsurTypeLib.IConfigData Implements AnsurTypeLib.IConfigData.Clone
            Return Me
        End Function
        Public Function CreateDialog() As AnsurTypeLib.IDialog Implements AnsurTypeLib.IConfigData.CreateDialog
            Return Nothing
        End Function
        Public Sub Load(ixeIn As AnsurTypeLib.IXmlElement, iprLog As AnsurTypeLib.IProgress) Implements AnsurTypeLib.IConfigData.Load
        End Sub
        Public Function Save(ixdOwner As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement Implements AnsurTypeLib.IConfigData.Save
            Return Nothing
        End Function
        Public Sub PrintReport(imrReport As AnsurTypeLib.IAnsurReport) Implements AnsurTypeLib.IConfigData.PrintReport
        End Sub
    End Class

    Private Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(Assert.Single(parent.Controls.Find(name, True)), T)
    End Function

    Private Shared Function Shown(ByVal view As Control) As Form
        Dim form As New Form
        form.Controls.Add(view)
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub TypedDurationReachesTheSetupPresenter()
        Dim setup As New Setup With {.FullBreathObject = service.LoadCustomControl(1000), .PreferenceObject = service.LoadPreference()}
        Dim view As New PlugInView.CustomSetupView(1000)
        view.CustomControl = view
        view.Initialize(setup)
        Using Shown(view)
            Find(Of TextBox)(view, "txtFBTestExecutionMinutes").Text = "7"
            Find(Of TextBox)(view, "txtFBTestExecutionSeconds").Text = "30"
            With view.PresenterObject.FullBreathInterface.TestSettings.ExecutionTime.TestDuration
                Assert.Equal(7, .Minutes.SetValue)
                Assert.Equal(30, .Seconds.SetValue)
            End With
            Assert.Equal(30, setup.FullBreathObject.TestSettings.ExecutionTime.TestDuration.Seconds.SetValue)
        End Using
    End Sub

    <Fact>
    Public Sub UserGasValuesAndOkReachTheCalculatorsResult()
        ' The calculator opened from the preferences' advanced tab.
        Dim view As New PlugInView.PreferenceView()
        Shown(view)
        Dim advanced As PlugInView.AdvanceView = Find(Of PlugInView.AdvanceView)(view, "UcAdvanceView1")
        Dim screen As New PlugInView.GasCalculatorScreen(advanced)
        screen.initialize(Nothing)
        screen.Show()
        ' User gas 1's second gas renamed: Edit, the name typed, Save.
        Dim userGas As ComboBox = Find(Of ComboBox)(screen, "CboSelectGasUserGas1")
        Dim edit As Button = Find(Of Button)(screen, "btnUserGas1")
        Find(Of TabControl)(screen, "tbGasCalculator").SelectedTab = Find(Of TabPage)(screen, "tpCustomGases")
        userGas.SelectedIndex = 1
        edit.PerformClick()
        ' Typing sets the text and raises TextUpdate.
        userGas.Text = "Argon"
        GetType(ComboBox).GetMethod("OnTextUpdate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(userGas, {EventArgs.Empty})
        Assert.True(edit.Enabled)
        edit.PerformClick()
        ' Nitrogen breathed in at 30 degrees and out: the blend's viscosity and weight are calculated again.
        Find(Of NumericUpDown)(screen, "nudInspiratoryN2").Value = 100D
        Find(Of NumericUpDown)(screen, "nudExpiratoryN2").Value = 100D
        Find(Of NumericUpDown)(screen, "nudInspiratoryTemperature").Value = 30D
        Find(Of Button)(screen, "btnOk").PerformClick()

        Dim stored As IPreference = service.LoadPreference()
        Assert.Equal("Argon", stored.GasCalculator.CustomGases.UserGas1.GasType.ListValue(1).DisplayName)
        Dim viscosity As String = Find(Of TextBox)(screen, "txtInspiratoryViscosity").Text
        Assert.NotEmpty(viscosity)
        Assert.Equal(viscosity, advanced.InspiratoryViscosityTextBox)
        ' The four values handed on are stored, and RegSave (SetViewControls) writes them to the master file.
        view.SetViewControls()
        With CType(service.LoadPreference(), IPreference).AdvanceGasSettingsField
            Assert.Equal(CDbl(viscosity), CDbl(.InspiratoryGasSettings.InspiratoryViscosity.SetValue))
            Assert.Equal(CDbl(Find(Of TextBox)(screen, "txtInspiratoryMolecularWeight").Text), CDbl(.InspiratoryGasSettings.InspiratoryMolecularWeight.SetValue))
            Assert.Equal(CDbl(Find(Of TextBox)(screen, "txtExpiratoryViscosity").Text), CDbl(.ExpiratoryGasSettings.ExpiratoryViscosity.SetValue))
            Assert.Equal(CDbl(Find(Of TextBox)(screen, "txtExpiratoryMolecularWeight").Text), CDbl(.ExpiratoryGasSettings.ExpiratoryMolecularWeight.SetValue))
        End With
        screen.Dispose()
        view.FindForm().Dispose()
    End Sub

    <Fact>
    Public Sub UserGasNamesTypedAfterEditAreSaved()
        Dim view As New PlugInView.PreferenceView()
        Shown(view)
        Dim screen As New PlugInView.GasCalculatorScreen(Find(Of PlugInView.AdvanceView)(view, "UcAdvanceView1"))
        screen.initialize(Nothing)
        screen.Show()
        Find(Of TabControl)(screen, "tbGasCalculator").SelectedTab = Find(Of TabPage)(screen, "tpCustomGases")
        ' User gases 1, 5 and 8: the second gas selected, Edit, a name typed key by key (as typing
        ' does, the box then has no selected entry), Save.
        For Each gas As Integer In {1, 5, 8}
            Dim userGas As ComboBox = Find(Of ComboBox)(screen, "CboSelectGasUserGas" & gas)
            Dim edit As Button = Find(Of Button)(screen, "btnUserGas" & gas)
            userGas.SelectedIndex = 1
            edit.PerformClick()
            Dim typed As TextBox = CType(GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(userGas), TextBox)
            For Each key As Char In "Argon"
                GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(typed, {Message.Create(typed.Handle, &H102, New IntPtr(AscW(key)), IntPtr.Zero)})
            Next
            Assert.True(edit.Enabled)
            edit.PerformClick()
            Assert.Equal("Argon", CType(userGas.Items(1), KeyValuePair(Of String, String)).Value)
        Next
        screen.Dispose()
        view.FindForm().Dispose()
    End Sub

    <Fact>
    Public Sub PreferenceViewLoadsItsValuesOnLoad()
        Dim view As New PlugInView.PreferenceView()
        Using Shown(view)
            Dim preference As IPreference = service.LoadPreference()
            Dim units = preference.UnitSettingsField.FlowUnit.UnitName
            Dim flowUnit As ComboBox = Find(Of ComboBox)(view, "cboFlowUnit")
            Assert.Equal(units.Length, flowUnit.Items.Count)
            Assert.Equal(Array.FindIndex(units, Function(u) u.UnitNameID = preference.UnitSettingsField.FlowUnit.SetValue), flowUnit.SelectedIndex)
            ' Sized, the view shows its help text below the tabs, as wide as they are.
            Dim tabs As TabControl = Find(Of TabControl)(view, "tbctrlPreference")
            Dim help As Control = Find(Of Control)(view, "AxXHelpText1")
            Assert.Equal({tabs.Left, tabs.Bottom, tabs.Width}, {help.Left, help.Top, help.Width})
        End Using
    End Sub

    <Fact>
    Public Sub ExpiratoryHumidityLeaveValidatesOnlyOnceInitialized()
        Dim view As New PlugInView.AdvanceView()
        Dim humidity As NumericUpDown = Find(Of NumericUpDown)(view, "nudExpiratoryRelativeHumidity")
        Dim leave As Reflection.MethodInfo = GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Focus leaving before the preferences are loaded is ignored.
        leave.Invoke(humidity, {EventArgs.Empty})
        view.PreferenceObject = service.LoadPreference()
        view.Initialize = True
        Dim decimals As Integer = view.PreferenceObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.NoofDecimals
        humidity.DecimalPlaces = decimals + 1
        leave.Invoke(humidity, {EventArgs.Empty})
        Assert.Equal(decimals, humidity.DecimalPlaces)
    End Sub

    ' Locked by the host before its grids have columns: every control follows the lock, and
    ' unlocking gives them back.
    <Fact>
    Public Sub LockingTheSetupSwitchesEveryControl()
        Using view As New PlugInView.CustomSetupView(1000)
            Dim sampling As TextBox = Find(Of TextBox)(view, "txtFBSamplingSeconds")
            view.Locked = True
            Assert.False(sampling.Enabled)
            view.Locked = False
            Assert.True(sampling.Enabled)
        End Using
    End Sub

End Class

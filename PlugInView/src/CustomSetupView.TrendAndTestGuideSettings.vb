Option Strict Off
Option Explicit On

Imports PlugInDTO
Imports Common
Imports PlugInPresenter
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.CodeDom.Compiler
Imports System.Drawing.Imaging
Imports Graph


Partial Public Class CustomSetupView
    Inherits System.Windows.Forms.UserControl
    Implements AnsurTypeLib.IDialog, AnsurTypeLib.ICustomControl, ICustomSetupView


#Region " FB Setting"

#Region "FB Trend"
#Region "Trend Period"
    ''' <summary>
    ''' Sets the text for FB Sampling Period Seconds label
    ''' </summary>
    Public Property FBSamplingSecondsLabel() As String Implements ICustomSetupView.FBSamplingSecondsLabel
        Get
            Return lblFBSamplingSeconds.Text
        End Get
        Set(ByVal value As String)
            lblFBSamplingSeconds.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Disables or enables the trend period sampling period seconds
    ''' </summary>
    Public Sub FBSamplingPeriodEnabled(ByVal enabled As Boolean) Implements ICustomSetupView.FBSamplingPeriodEnabled
        ' Every wrapper in this class uses the same three catches with the same message. The
        ' specific types must stay above Exception, or they would never be reached. Only the stack
        ' trace is logged. The bare Throw rethrows the original exception with its stack intact,
        ' so callers still see every failure.
        Try
            ' Only the minutes and seconds fields and labels are switched here. The radio button
            ' itself is switched by FBSamplingPeriodEnable.
            txtFBSamplingMinute.Enabled = enabled
            txtFBSamplingSeconds.Enabled = enabled
            lblFBSamplingMinute.Enabled = enabled
            lblFBSamplingSeconds.Enabled = enabled
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region
#Region "Trend Breath"
    ''' <summary>
    ''' Sets the breath value label of trend settings
    ''' </summary>
    Public Property FBBreathLabel() As String Implements ICustomSetupView.FBBreathLabel
        Get
            Return rdbFBNumberOfbreath.Text
        End Get
        Set(ByVal value As String)
            rdbFBNumberOfbreath.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the value from number of breath text box
    ''' </summary>
    Public Property FBBreathValue() As String Implements ICustomSetupView.FBBreathValue
        Get
            ' With Option Strict Off, the Decimal Value is converted to String implicitly; for
            ' example, 5D returns "5".
            Return nudFBNoOfBreath.Value
        End Get
        Set(ByVal value As String)
            ' The string is converted to Decimal, so non-numeric text throws InvalidCastException.
            ' A number outside Minimum..Maximum throws ArgumentOutOfRangeException, so set the
            ' range first. For example, with Minimum 1 and Maximum 50, "60" throws.
            nudFBNoOfBreath.Value = value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the checked or unchecked status of breath trend settings
    ''' </summary>
    Public Property FBBreathChecked() As Boolean Implements ICustomSetupView.FBBreathChecked
        Get
            Return rdbFBNumberOfbreath.Checked
        End Get
        Set(ByVal value As Boolean)
            rdbFBNumberOfbreath.Checked = value
        End Set
    End Property
    ''' <summary>
    ''' Disables or enables the breath trend number of breath text box
    ''' </summary>
    Public Sub FBBreathEnabled(ByVal enabled As Boolean) Implements ICustomSetupView.FBBreathEnabled
        Try
            ' Only the count field is switched here. The radio button is controlled separately by
            ' FBBreathEnable.
            nudFBNoOfBreath.Enabled = enabled
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region
#Region "Automatic Snapshot"

    ''' <summary>
    ''' Gets or sets the boolean value indicating whether the checkbox is checked for automatic snapshot
    ''' </summary>
    Public Property FBAutomaticSnapshotChecked() As Boolean Implements ICustomSetupView.FBAutomaticSnapshotChecked
        Get
            Return chkFBAutomaticSnapShot.Checked
        End Get
        Set(ByVal value As Boolean)
            chkFBAutomaticSnapShot.Checked = value
        End Set
    End Property

#End Region
#Region "FB Trend Graph"
    ''' <summary>
    ''' Gets or sets the checked or unchecked status of fb trend graph
    ''' </summary>
    Public Property FBTrendGraphChecked() As Boolean Implements ICustomSetupView.FBTrendGraphChecked
        Get
            Return chkFBTrendGraph.Checked
        End Get
        Set(ByVal value As Boolean)
            chkFBTrendGraph.Checked = value
        End Set
    End Property


#End Region
#End Region


    ''' <summary>
    ''' Gets or sets the enable state of breath 
    ''' </summary>
    Public Property FBBreathEnable() As Boolean Implements ICustomSetupView.FBBreathEnable
        Get
            Return rdbFBNumberOfbreath.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Switches the radio button only; the count field follows FBBreathEnabled.
            rdbFBNumberOfbreath.Enabled = value
        End Set
    End Property
    Public Property FBSamplingPeriodEnable() As Boolean Implements ICustomSetupView.FBSamplingPeriodEnable
        Get
            Return rdbFBSamplingPeriod.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Switches the radio button only; the minutes and seconds fields follow
            ' FBSamplingPeriodEnabled.
            rdbFBSamplingPeriod.Enabled = value
        End Set
    End Property
    ''' <summary>
    ''' Sets the enable state of Stacked vl Calculated property
    ''' </summary>
    Public Sub SetFBStackCalculatedEnable(ByVal selectedValue As String) Implements ICustomSetupView.SetFBStackCalculatedEnable
        Try
            ' CBool accepts "True" or "False" in any case, and numeric strings, where "0" gives
            ' False and any other number gives True. Other text throws InvalidCastException, which
            ' the Exception branch below logs and rethrows. The label and the list always end with
            ' the same Enabled state.
            lblFBStackedVolumeCalculatedFor.Enabled = CBool(selectedValue)
            chkFBStackedVolumeList.Enabled = CBool(selectedValue)

            ' When enabled, at least one item ends up checked if the list has any. The highlighted
            ' item takes priority; otherwise the first item is checked, but only if nothing is
            ' checked yet.
            If chkFBStackedVolumeList.Enabled Then
                If chkFBStackedVolumeList.Items.Count > 0 Then
                    ' Highlighting and checking are separate in a CheckedListBox. The first
                    ' highlighted index is checked without unchecking items checked earlier, so
                    ' more than one item can be checked after this.
                    If chkFBStackedVolumeList.SelectedIndices.Count > 0 Then
                        ' SetItemChecked raises the ItemCheck event, so any handler on this list
                        ' runs here just as it does on a user click.
                        chkFBStackedVolumeList.SetItemChecked(chkFBStackedVolumeList.SelectedIndices.Item(0), True)
                    Else
                        If chkFBStackedVolumeList.CheckedItems.Count = 0 Then
                            ' Index 0 always exists here because of the Items.Count > 0 test
                            ' above.
                            chkFBStackedVolumeList.SetItemChecked(0, True)
                        End If
                    End If
                End If
            Else
                ' Unchecks the lowest checked index; items checked at higher indices keep their
                ' state. With nothing checked, nothing changes.
                If chkFBStackedVolumeList.CheckedIndices.Count > 0 Then
                    chkFBStackedVolumeList.SetItemChecked(chkFBStackedVolumeList.CheckedIndices.Item(0), False)
                End If
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try


    End Sub
    ''' <summary>
    ''' Gets or sets the text of the stacked volume calculated for label
    ''' </summary>
    Public Property FBStackCalculatedLabel() As String Implements ICustomSetupView.FBStackCalculatedLabel
        Get
            Return lblFBStackedVolumeCalculatedFor.Text
        End Get
        Set(ByVal value As String)
            lblFBStackedVolumeCalculatedFor.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Loads stacked volume items on the view.
    ''' </summary>
    ''' <param name="listItem">Item to be loaded.</param>
    ''' <param name="enabled">enabled boolean value</param>
    Public Sub LoadFBStackVolumeItem(ByVal listItem As Object, ByVal enabled As Boolean) Implements ICustomSetupView.LoadFBStackVolumeItem
        Try
            ' These are set again on every call. Each item must expose Value for its shown text
            ' and Key for SetFBStackVolumeSelected to match against.
            chkFBStackedVolumeList.DisplayMember = "Value"
            chkFBStackedVolumeList.ValueMember = "Key"
            ' The enabled argument becomes the new item's initial checked state, not its Enabled
            ' state. Items are appended, so call order sets list order, and duplicates are not
            ' filtered. A Nothing item throws ArgumentNullException, which is logged and rethrown.
            chkFBStackedVolumeList.Items.Add(listItem, enabled)

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Gets or sets the maximum number of breath to stack.
    ''' </summary>
    ''' <value>Maximum value.</value>
    Public Property FBBreathToStackMaximumValue() As Integer Implements ICustomSetupView.FBBreathToStackMaximumValue
        Get
            Return nudFBBreathStack.Maximum
        End Get
        Set(ByVal value As Integer)
            ' NumericUpDown lowers Minimum to match when a Maximum below it is set, and clamps
            ' Value into the new range. For example, Maximum 10 while Minimum is 20 leaves both at
            ' 10.
            nudFBBreathStack.Maximum = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the minimum value.
    ''' </summary>
    ''' <value>Minimum value.</value>
    Public Property FBBreathToStackMinimumValue() As Integer Implements ICustomSetupView.FBBreathToStackMinimumValue
        Get
            Return nudFBBreathStack.Minimum
        End Get
        Set(ByVal value As Integer)
            ' A Minimum above the current Maximum raises Maximum to match, and Value moves up if
            ' it falls below the new Minimum.
            nudFBBreathStack.Minimum = value
        End Set
    End Property

    ''' <summary>
    ''' Selects the stacked volume to be calculated.
    ''' </summary>
    Public Sub SetFBStackVolumeSelected(ByVal selectedValue As Integer) Implements ICustomSetupView.SetFBStackVolumeSelected
        Try
            ' Scans in list order and checks only the first item whose Key equals selectedValue.
            ' Other items keep their state, and with no match nothing changes. An empty list runs
            ' the loop zero times, since 0 To -1 is empty.
            For i As Integer = 0 To chkFBStackedVolumeList.Items.Count - 1
                ' With Option Strict Off, key is bound late at run time and matched without regard
                ' to case. An item lacking such a member throws MissingMemberException, which is
                ' logged and rethrown below.
                If chkFBStackedVolumeList.Items(i).key = selectedValue Then
                    chkFBStackedVolumeList.SetItemChecked(i, True)
                    Exit For
                End If
            Next

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try


    End Sub

    ''' <summary>
    ''' Gets the enabled state of chklist stack calculated for
    ''' </summary>
    Public ReadOnly Property GetFBStackCalculatedEnable() As Boolean Implements ICustomSetupView.GetFBStackCalculatedEnable
        Get
            ' Reflects the state last applied by SetFBStackCalculatedEnable, which always sets the
            ' list and its label together.
            Return chkFBStackedVolumeList.Enabled
        End Get
    End Property

    ''' <summary>
    ''' Sets the text for FB Hours label
    ''' </summary>
    Public Property FBTrendHoursLabel() As String Implements ICustomSetupView.FBTrendHoursLabel
        Get
            Return lblFBTrendHoursLabel.Text
        End Get
        Set(ByVal value As String)
            lblFBTrendHoursLabel.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Gets the value of FB Hours textbox
    ''' </summary>
    Public Property FBTrendHoursValue() As String Implements ICustomSetupView.FBTrendHoursValue
        Get
            Return txtFBTrendHoursValue.Text
        End Get
        Set(ByVal value As String)
            txtFBTrendHoursValue.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Sets the value True to check the Trend Period option
    ''' </summary>
    Public Property FBTrendPeriodChecked() As Boolean Implements ICustomSetupView.FBTrendPeriodChecked
        Get
            Return chkFBTrendTimeTitle.Checked
        End Get
        Set(ByVal value As Boolean)
            chkFBTrendTimeTitle.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Gets the boolean value Enable for Trend Period option
    ''' </summary>
    Public Property FBTrendPeriodEnable() As Boolean Implements ICustomSetupView.FBTrendPeriodEnable
        Get
            Return chkFBTrendTimeTitle.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Switches only the check box; the hours, minutes and seconds fields and labels follow
            ' FBTrendPeriodEnabled.
            chkFBTrendTimeTitle.Enabled = value
        End Set
    End Property
    ''' <summary>
    ''' Disables or enables the trend period check box
    ''' </summary>
    Public Sub FBTrendPeriodEnabled(ByVal enabled As Boolean) Implements ICustomSetupView.FBTrendPeriodEnabled
        Try
            ' Fields and labels are switched together, so no field stays editable next to a greyed
            ' label.
            txtFBTrendHoursValue.Enabled = enabled
            txtFBTrendMinutesValue.Enabled = enabled
            txtFBTrendSecondsValue.Enabled = enabled

            lblFBTrendHoursLabel.Enabled = enabled
            lblFBTrendMinutesLabel.Enabled = enabled
            lblFBTrendSecondsLabel.Enabled = enabled

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Gets the value Label for Trend Period option
    ''' </summary>
    Public Property FBTrendPeriodLabel() As String Implements ICustomSetupView.FBTrendPeriodLabel
        Get
            Return chkFBTrendTimeTitle.Text
        End Get
        Set(ByVal value As String)
            chkFBTrendTimeTitle.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the text for FB Minutes label
    ''' </summary>
    Public Property FBTrendMinutesLabel() As String Implements ICustomSetupView.FBTrendMinutesLabel
        Get
            Return lblFBTrendMinutesLabel.Text
        End Get
        Set(ByVal value As String)
            lblFBTrendMinutesLabel.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Gets the value of FB Minutes textbox
    ''' </summary>
    Public Property FBTrendMinutesValue() As String Implements ICustomSetupView.FBTrendMinutesValue
        Get
            Return txtFBTrendMinutesValue.Text
        End Get
        Set(ByVal value As String)
            txtFBTrendMinutesValue.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the the maximum number of breath.
    ''' </summary>
    ''' <value>The maximum number of breath.</value>
    Public Property FBBreathMaximumValue() As Integer Implements ICustomSetupView.FBBreathMaximumValue
        Get
            Return nudFBNoOfBreath.Maximum
        End Get
        Set(ByVal value As Integer)
            ' Same NumericUpDown rule as the stack range: a Maximum below the current Minimum
            ' pulls Minimum down with it, and Value is clamped.
            nudFBNoOfBreath.Maximum = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the minimum number of breath.
    ''' </summary>
    ''' <value>The minimum number of breath.</value>
    Public Property FBBreathMinimumValue() As Integer Implements ICustomSetupView.FBBreathMinimumValue
        Get
            Return nudFBNoOfBreath.Minimum
        End Get
        Set(ByVal value As Integer)
            ' A Minimum above the current Maximum raises Maximum to match, so when widening the
            ' range upward, set Maximum first.
            nudFBNoOfBreath.Minimum = value
        End Set
    End Property

    ''' <summary>
    ''' Breath detection threshold unit
    ''' </summary>
    ''' <value>Name of the Breath detection threshold unit </value>
    Public Property FBBreathDetectThresholdUnitName() As String Implements ICustomSetupView.FBBreathDetectThresholdUnitName
        Get
            Return lblFBBreathDetectThresholdUnit.Text
        End Get
        Set(ByVal value As String)
            lblFBBreathDetectThresholdUnit.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the text for FB Seconds label
    ''' </summary>
    Public Property FBTrendSecondsLabel() As String Implements ICustomSetupView.FBTrendSecondsLabel
        Get
            Return lblFBTrendSecondsLabel.Text
        End Get
        Set(ByVal value As String)
            lblFBTrendSecondsLabel.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the value of FB Seconds textbox
    ''' </summary>
    Public Property FBTrendSecondsValue() As String Implements ICustomSetupView.FBTrendSecondsValue
        Get
            Return txtFBTrendSecondsValue.Text
        End Get
        Set(ByVal value As String)
            txtFBTrendSecondsValue.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the boolean value indicating whether the checkbox is checked for automatic snapshot
    ''' </summary>
    Public Property LTAutomaticSnapshotChecked() As Boolean Implements ICustomSetupView.LTAutomaticSnapshotChecked
        Get
            Return chkLTAutomaticSnapShot.Checked
        End Get
        Set(ByVal value As Boolean)
            chkLTAutomaticSnapShot.Checked = value
        End Set
    End Property

    Public Property LTAutomaticSnapshotLabel() As String Implements ICustomSetupView.LTAutomaticSnapshotLabel
        Get
            Return chkLTAutomaticSnapShot.Text
        End Get
        Set(ByVal value As String)
            chkLTAutomaticSnapShot.Text = value
        End Set
    End Property

    Public Property LTGraphSettingLabel() As String Implements ICustomSetupView.LTGraphSettingLabel
        Get

            Return gbLTGraphSetting.Text
        End Get
        Set(ByVal value As String)
            gbLTGraphSetting.Text = value
        End Set
    End Property


    Public Property LTGraphSettingVisible() As Boolean Implements ICustomSetupView.LTGraphSettingVisible
        Get
            Return gbLTGraphSetting.Visible

        End Get
        Set(ByVal value As Boolean)
            gbLTGraphSetting.Visible = value
            ' BringToFront runs only on show, so the group box is drawn above any sibling it
            ' overlaps. Hiding leaves the z-order as it was.
            If (value = True) Then gbLTGraphSetting.BringToFront()
        End Set
    End Property

    Public Property LTSamplingMinutesLabel() As String Implements ICustomSetupView.LTSamplingMinutesLabel
        Get
            Return lblLTSamplingMinute.Text
        End Get
        Set(ByVal value As String)
            lblLTSamplingMinute.Text = value
        End Set
    End Property

    Public Property LTSamplingMinutesValue() As String Implements ICustomSetupView.LTSamplingMinutesValue
        Get
            Return txtLTSamplingMinute.Text
        End Get
        Set(ByVal value As String)
            txtLTSamplingMinute.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the boolean value Checked for Sampling Period
    ''' </summary>
    Public Property LTSamplingPeriodChecked() As Boolean Implements ICustomSetupView.LTSamplingPeriodChecked
        Get
            Return rdbLTSamplingPeriod.Checked
        End Get
        Set(ByVal value As Boolean)
            rdbLTSamplingPeriod.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the boolean value Enable for Sampling Period
    ''' </summary>
    Public Property LTSamplingPeriodEnable() As Boolean Implements ICustomSetupView.LTSamplingPeriodEnable
        Get
            Return rdbLTSamplingPeriod.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Switches the radio button only; the LT minutes and seconds fields follow
            ' LTSamplingPeriodEnabled.
            rdbLTSamplingPeriod.Enabled = value
        End Set
    End Property
    ''' <summary>
    ''' Disables or enables the trend period sampling period minutes and seconds textbox
    ''' </summary>
    Public Sub LTSamplingPeriodEnabled(ByVal enabled As Boolean) Implements ICustomSetupView.LTSamplingPeriodEnabled
        Try
            ' Fields and labels are switched together. The radio button keeps its own state
            ' through LTSamplingPeriodEnable.
            txtLTSamplingMinute.Enabled = enabled
            txtLTSamplingSeconds.Enabled = enabled
            lblLTSamplingMinute.Enabled = enabled
            lblLTSamplingSeconds.Enabled = enabled

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Gets or sets the label Text for Sampling Period option
    ''' </summary>
    Public Property LTSamplingPeriodLabel() As String Implements ICustomSetupView.LTSamplingPeriodLabel
        Get
            Return rdbLTSamplingPeriod.Text
        End Get
        Set(ByVal value As String)
            rdbLTSamplingPeriod.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Seconds Text for Sampling Period option
    ''' </summary>

    Public Property LTSamplingSecondsLabel() As String Implements ICustomSetupView.LTSamplingSecondsLabel
        Get
            Return lblLTSamplingSeconds.Text
        End Get
        Set(ByVal value As String)
            lblLTSamplingSeconds.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the value of sampling period seconds textbox
    '''</summary>
    Public Property LTSamplingSecondsValue() As String Implements ICustomSetupView.LTSamplingSecondsValue
        Get
            Return txtLTSamplingSeconds.Text
        End Get
        Set(ByVal value As String)
            txtLTSamplingSeconds.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the boolean value Checked for LT Trend Graph option
    ''' </summary>
    Public Property LTTrendGraphChecked() As Boolean Implements ICustomSetupView.LTTrendGraphChecked
        Get
            Return chkLTTrendGraph.Checked
        End Get
        Set(ByVal value As Boolean)
            chkLTTrendGraph.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the Label for LT Trend Graph option
    ''' </summary>
    Public Property LTTrendGraphLabel() As String Implements ICustomSetupView.LTTrendGraphLabel
        Get
            Return chkLTTrendGraph.Text
        End Get
        Set(ByVal value As String)
            chkLTTrendGraph.Text = value
        End Set
    End Property


    Public Property LTTrendGraphSettingLabel() As String Implements ICustomSetupView.LTTrendGraphSettingLabel
        Get
            Return gbLTTrendSetting.Text
        End Get
        Set(ByVal value As String)
            gbLTTrendSetting.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the value Label for Trend Hours option
    ''' </summary>
    Public Property LTTrendHoursLabel() As String Implements ICustomSetupView.LTTrendHoursLabel
        Get
            Return lblLTTrendHoursLabel.Text
        End Get
        Set(ByVal value As String)
            lblLTTrendHoursLabel.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the value of Trend Hours textbox
    ''' </summary>
    Public Property LTTrendHoursValue() As String Implements ICustomSetupView.LTTrendHoursValue
        Get
            Return txtLTTrendHoursValue.Text
        End Get
        Set(ByVal value As String)
            txtLTTrendHoursValue.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Sets the boolean value checked for Trend Period option
    ''' </summary>
    Public Property LTTrendPeriodChecked() As Boolean Implements ICustomSetupView.LTTrendPeriodChecked
        Get
            Return chkLTTrendTimeTitle.Checked
        End Get
        Set(ByVal value As Boolean)
            chkLTTrendTimeTitle.Checked = value
        End Set
    End Property
    ''' <summary>
    ''' Sets the boolean Enable for Trend Period
    ''' <value>Boolean to set the Trend Period  button state</value>
    ''' </summary>
    Public Property LTTrendPeriodEnable() As Boolean Implements ICustomSetupView.LTTrendPeriodEnable
        Get
            Return chkLTTrendTimeTitle.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Switches only the check box; the LT hours, minutes and seconds fields follow
            ' LTTrendPeriodEnabled.
            chkLTTrendTimeTitle.Enabled = value
        End Set
    End Property
    ''' <summary>
    ''' Disables or enables the trend period check box
    ''' </summary>
    Public Sub LTTrendPeriodEnabled(ByVal enabled As Boolean) Implements ICustomSetupView.LTTrendPeriodEnabled
        Try
            ' All three fields and their labels take the same state; the order of the assignments
            ' does not matter.
            txtLTTrendSecondsValue.Enabled = enabled
            txtLTTrendMinutesValue.Enabled = enabled
            txtLTTrendHoursValue.Enabled = enabled

            lblLTTrendHoursLabel.Enabled = enabled
            lblLTTrendMinutesLabel.Enabled = enabled
            lblLTTrendSecondsLabel.Enabled = enabled

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Sets the Label for Trend Period option
    ''' </summary>
    Public Property LTTrendPeriodLabel() As String Implements ICustomSetupView.LTTrendPeriodLabel
        Get
            Return chkLTTrendTimeTitle.Text
        End Get
        Set(ByVal value As String)
            chkLTTrendTimeTitle.Text = value
        End Set
    End Property


    ''' <summary>
    ''' Sets the value Label for Minutes
    ''' </summary>
    Public Property LTTrendMinutesLabel() As String Implements ICustomSetupView.LTTrendMinutesLabel
        Get
            Return lblLTTrendMinutesLabel.Text
        End Get
        Set(ByVal value As String)
            lblLTTrendMinutesLabel.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the value of Minutes textbox
    ''' </summary>
    Public Property LTTrendMinutesValue() As String Implements ICustomSetupView.LTTrendMinutesValue
        Get
            Return txtLTTrendMinutesValue.Text
        End Get
        Set(ByVal value As String)
            txtLTTrendMinutesValue.Text = value
        End Set
    End Property


    ''' <summary>
    ''' Sets the value Label for Seconds
    ''' </summary>

    Public Property LTTrendSecondsLabel() As String Implements ICustomSetupView.LTTrendSecondsLabel
        Get
            Return lblLTTrendSecondsLabel.Text
        End Get
        Set(ByVal value As String)
            lblLTTrendSecondsLabel.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Sets the value of Seconds Textbox
    ''' </summary>

    Public Property LTTrendSecondsValue() As String Implements ICustomSetupView.LTTrendSecondsValue
        Get
            Return txtLTTrendSecondsValue.Text
        End Get
        Set(ByVal value As String)
            txtLTTrendSecondsValue.Text = value
        End Set
    End Property

#End Region

#Region "Test Setting"

    Public Property TestGuideLabel() As String Implements ICustomSetupView.TestGuideLabel
        Get
            Return gbTestGuideSettings.Text
        End Get
        Set(ByVal value As String)
            gbTestGuideSettings.Text = value
        End Set
    End Property

    Public Property TestGuideVisible() As Boolean Implements ICustomSetupView.TestGuideVisible
        Get
            Return gbTestGuideSettings.Visible
        End Get
        Set(ByVal value As Boolean)
            gbTestGuideSettings.Visible = value
            ' As with the LT graph settings, the box is raised above overlapping siblings only
            ' when shown.
            If value = True Then gbTestGuideSettings.BringToFront()

        End Set
    End Property

    Public Property SkipButtonLabel() As String Implements ICustomSetupView.SkipButtonLabel
        Set(ByVal value As String)
            chkSkipButton.Text() = value
        End Set
        Get
            Return chkSkipButton.Text()

        End Get
    End Property

    Public Property SkipButtonChecked() As Boolean Implements ICustomSetupView.SkipButtonChecked
        Set(ByVal value As Boolean)
            chkSkipButton.Checked = value
        End Set
        Get
            Return chkSkipButton.Checked

        End Get
    End Property

    Public Property NAButtonLabel() As String Implements ICustomSetupView.NAButtonLabel
        Set(ByVal value As String)
            chkNAButton.Text() = value
        End Set
        Get
            Return chkNAButton.Text()

        End Get
    End Property


    Public Property NAButtonChecked() As Boolean Implements ICustomSetupView.NAButtonChecked
        Set(ByVal value As Boolean)
            chkNAButton.Checked = value

        End Set
        Get
            Return chkNAButton.Checked

        End Get
    End Property

    ''' <summary>
    ''' Sets the Auto Advance check box label
    ''' </summary>
    ''' <param name="labelText">Text of the label</param>
    Sub SetAutoAdvanceLabel(ByVal labelText As String) Implements ICustomSetupView.SetAutoAdvanceLabel
        Try
            chkAutoAdvance.Text = labelText

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when changing the property of the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try


    End Sub

    Public Property AutoAdvanceButtonChecked() As Boolean Implements ICustomSetupView.AutoAdvanceButtonChecked
        Get
            Return chkAutoAdvance.Checked
        End Get
        Set(ByVal value As Boolean)
            chkAutoAdvance.Checked = value
        End Set
    End Property

#End Region

End Class

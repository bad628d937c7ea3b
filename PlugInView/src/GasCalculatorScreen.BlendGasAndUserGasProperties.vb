' Ties the blend gas combo box to the presenter and to an Edit/Save button, and exposes the
' numbered user gas controls, slots 1 to 10, through IGasCalculatorView. A selection change stores
' the chosen item's key and index in shared fields. It then has the presenter reload the
' calculator controls and user gas selections for that key, writes the key into the preference
' entity, and resets the button to the translated Edit caption, enabled only from index 3 on.
' Typing goes through TextUpdate, which turns the button into "Save" for those same entries, while
' KeyPress decides whether keys reach the box at all. The interface properties read and write the
' combo boxes and numeric controls directly, converting between Double and the controls' Decimal
' values.
#Region " Imports "


Imports Common
Imports AnsurLng
Imports PlugInPresenter

#End Region
Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements IGasCalculatorView

#Region "Private Events"

    ''' <summary>
    ''' Blocks typing into the blend gas box while the button reads "Edit" and is enabled, and lets
    ''' keys through once it reads "Save". The Edit check compares the translated caption and the
    ''' Save check compares the literal button text. Any other
    ''' text, or "Edit" on a disabled button, leaves e.Handled at its default, so the key passes.
    ''' </summary>
    Private Sub cboBlendGas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBlendGas.KeyPress
        Try
            ' Right after a selection the caption is the translated Edit. For index 0, 1 or 2 the
            ' button is disabled, so neither branch matches and the key is left to the combo box's
            ' own handling. For index 3 or higher the button is enabled and the key is swallowed.
            If btnEditBlendGas.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit") And btnEditBlendGas.Enabled = True Then
                e.Handled = True
            ElseIf btnEditBlendGas.Text = "Save" Then
                e.Handled = False
            End If
        Catch gasFlowAnalyzerException As GasFlowAnalyzerException
            Dim methodError As String = "Exception while changing the index of BlendGas control."
            LogClass.LogMessages(Me, methodError & Date.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerException.StackTrace, EnumMessageType.Error)
            Throw
        Catch comException As Runtime.InteropServices.COMException
            Dim methodError As String = "Exception while changing the index of BlendGas control."
            LogClass.LogMessages(Me, methodError & Date.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Error)
            Throw
        Catch exception As Exception
            Dim methodError As String = "Exception while changing the index of BlendGas control."
            LogClass.LogMessages(Me, methodError & Date.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & exception.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Runs the presenter path for the newly chosen blend gas. It fires both on a user choice and
    ''' whenever BlendGasSelectedIndex is assigned a different index, so assigning that property
    ''' runs this whole path too.
    ''' </summary>
    Private Sub cboBlendGas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBlendGas.SelectedIndexChanged
        Try
            ToolTip1.SetToolTip(cboBlendGas, cboBlendGas.Text)
            ' The flag is cleared before it is passed to LoadCalculatorControls, so the presenter
            ' receives False from this path.
            isGasCalculatorLoaded = False
            ' DropDownList makes the text read-only, so after any selection the box no longer
            ' accepts free typing until its style is changed again.
            cboBlendGas.DropDownStyle = ComboBoxStyle.DropDownList
            ' key is read late-bound from the selected item, so items must expose a key member.
            ' With no selection (index -1), SelectedItem is Nothing, the read throws, and the last
            ' catch logs and rethrows it.
            blendSelectedItemKey = cboBlendGas.SelectedItem.key
            blendSelectedIndex = cboBlendGas.SelectedIndex
            ' The calculator controls are loaded for the new key before the user gas selections
            ' are set for it. The preference is written only after both calls return, so a failure
            ' in either leaves the stored value at the previous key.
            gasCalculatorPresenterObject.LoadCalculatorControls(blendSelectedItemKey, isGasCalculatorLoaded)
            gasCalculatorPresenterObject.SetUserGasesSelectedIndex(blendSelectedItemKey)
            gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.BlendGas.SetValue = blendSelectedItemKey
            ' The caption is reset to Edit on every selection, which drops any Save state left
            ' from earlier typing.
            btnEditBlendGas.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20799::Edit")
            ' Choosing the fifth entry (index 4) enables the button with the Edit caption, while
            ' the first, second or third entry (index 0 to 2) disables it.
            If blendSelectedIndex > 2 Then
                btnEditBlendGas.Enabled = True
            Else
                btnEditBlendGas.Enabled = False
            End If
        Catch gasFlowAnalyzerException As GasFlowAnalyzerException
            LogClass.LogMessages(Me,
                                 "Exception while changing the index of BlendGas control." &
                                 Date.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " &
                                 gasFlowAnalyzerException.StackTrace, EnumMessageType.Error)
            Throw
        Catch comException As Runtime.InteropServices.COMException
            LogClass.LogMessages(Me,
                                 "Exception while changing the index of BlendGas control." &
                                 Date.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " &
                                 comException.StackTrace, EnumMessageType.Error)
            Throw
        Catch exception As Exception
            LogClass.LogMessages(Me,
                                 "Exception while changing the index of BlendGas control." &
                                 Date.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " &
                                 exception.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Reacts to typed edits of the blend gas name. MaxLength is reapplied from the preference on
    ''' every update, so it limits further typing but does not trim text that is already longer.
    ''' </summary>
    Private Sub cboBlendGas_TextUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBlendGas.TextUpdate
        Try
            ToolTip1.SetToolTip(cboBlendGas, cboBlendGas.Text)
            cboBlendGas.MaxLength = gasCalculatorPresenterObject.PreferenceEntity.GasCalculator.Calculator.BlendGas.BlendGasNameLength
            ' The index captured at the last selection change decides whether the entry is
            ' editable.
            Dim blendGasTempIndex As Integer = blendSelectedIndex
            ' For blendSelectedIndex 2 nothing here changes, and the button keeps the disabled
            ' state set at selection. For index 3 or higher it becomes an enabled "Save", which
            ' KeyPress then lets keys through for.
            If (blendGasTempIndex > 2) Then
                btnEditBlendGas.Enabled = True
                btnEditBlendGas.Text = "Save"
            End If
        Catch gasFlowAnalyzerException As GasFlowAnalyzerException
            Dim methodError As String = "Exception while updating the text of BlendGas control."
            LogClass.LogMessages(Me, methodError & Date.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & gasFlowAnalyzerException.StackTrace, EnumMessageType.Error)
            Throw
        Catch comException As Runtime.InteropServices.COMException
            Dim methodError As String = "Exception while updating the text of BlendGas control."
            LogClass.LogMessages(Me, methodError & Date.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Error)
            Throw
        Catch exception As Exception
            Dim methodError As String = "Exception while updating the text of BlendGas control."
            LogClass.LogMessages(Me, methodError & Date.Now.ToString(Globalization.CultureInfo.CurrentCulture) & "\n " & exception.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region
#Region "Interfaces Properties"

    ''' <summary>
    ''' Reads and writes the blend gas selection directly. Assigning a different index raises
    ''' SelectedIndexChanged and so runs the presenter path above, and assigning the current index
    ''' raises nothing. A value below -1, or one not less than the item count, throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Property BlendGasSelectedIndex() As Integer Implements IGasCalculatorView.BlendGasSelectedIndex
        Get
            Return cboBlendGas.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            cboBlendGas.SelectedIndex = value
        End Set
    End Property
    ''' <summary>
    ''' The setter appends one entry per assignment and never clears, so assigning the same pair
    ''' twice lists it twice. DisplayMember and ValueMember name the KeyValuePair properties, so
    ''' Value is shown and Key is the item value. The getter returns the selected item. With no
    ''' selection, unboxing Nothing into the structure gives an empty pair with Key and Value both
    ''' Nothing.
    ''' </summary>
    Public Property SelectUserGas1Combo() As KeyValuePair(Of String, String) Implements IGasCalculatorView.SelectUserGas1Combo
        Get
            Return CType(CboSelectGasUserGas1.SelectedItem, KeyValuePair(Of String, String))
        End Get
        Set(ByVal value As KeyValuePair(Of String, String))
            CboSelectGasUserGas1.DisplayMember = "Value"
            CboSelectGasUserGas1.ValueMember = "Key"
            CboSelectGasUserGas1.Items.Add(value)
        End Set
    End Property
    ''' <summary>
    ''' The index follows add order, since the combo setter only appends. After SelectUserGas1Combo
    ''' is assigned pairs A then B, setting 1 selects B and the combo getter returns B. Setting -1
    ''' clears the selection.
    ''' </summary>
    Public Property SelectUserGas1SelectedIndex() As Integer Implements IGasCalculatorView.SelectUserGas1SelectedIndex
        Get
            Return CboSelectGasUserGas1.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            CboSelectGasUserGas1.SelectedIndex = value
        End Set
    End Property
    ''' <summary>
    ''' Bridges Double to the control's Decimal Value. The setter throws ArgumentOutOfRangeException
    ''' outside the control's Minimum to Maximum range, and the conversion throws OverflowException
    ''' for NaN, infinities or magnitudes beyond Decimal's range.
    ''' </summary>
    Public Property MolecularWeightUserGas1NumericUpDown() As Double Implements IGasCalculatorView.MolecularWeightUserGas1NumericUpDown
        Get
            Return CDbl(nudMolecularWeightUserGas1.Value)
        End Get
        Set(ByVal value As Double)
            nudMolecularWeightUserGas1.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' The getter converts with CDbl, so a Decimal with more significant digits than a Double holds
    ''' comes back rounded to the nearest Double.
    ''' </summary>
    Public Property ViscosityCoffiecientUserGas1NumericUpDown() As Double Implements IGasCalculatorView.ViscosityCoffiecientUserGas1NumericUpDown
        Get
            Return CDbl(nudViscosityCoEfficientUserGas1.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityCoEfficientUserGas1.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' None of these numeric properties checks the value itself, so the only limits are the
    ''' control's Minimum and Maximum.
    ''' </summary>
    Public Property ViscosityInterceptUserGas1NumericUpDown() As Double Implements IGasCalculatorView.ViscosityInterceptUserGas1NumericUpDown
        Get
            Return CDbl(nudViscosityInterceptUserGas1.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityInterceptUserGas1.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' Like slot 1, each assignment appends another pair and resets DisplayMember and ValueMember
    ''' to the same names. Pairs are listed in assignment order, and assigning them again after a
    ''' reload lists them twice.
    ''' </summary>
    Public Property SelectUserGas2Combo() As KeyValuePair(Of String, String) Implements IGasCalculatorView.SelectUserGas2Combo
        Get
            Return CType(CboSelectGasUserGas2.SelectedItem, KeyValuePair(Of String, String))
        End Get
        Set(ByVal value As KeyValuePair(Of String, String))
            CboSelectGasUserGas2.DisplayMember = "Value"
            CboSelectGasUserGas2.ValueMember = "Key"
            CboSelectGasUserGas2.Items.Add(value)
        End Set
    End Property
    ''' <summary>
    ''' The setter raises the control's ValueChanged only when the new value differs from the
    ''' current one.
    ''' </summary>
    Public Property MolecularWeightUserGas2NumericUpDown() As Double Implements IGasCalculatorView.MolecularWeightUserGas2NumericUpDown
        Get
            Return CDbl(nudMolecularWeightUserGas2.Value)
        End Get
        Set(ByVal value As Double)
            nudMolecularWeightUserGas2.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' Changes only this combo's selection and touches no blend gas fields. SelectUserGas2Combo
    ''' then returns whichever pair this index picks.
    ''' </summary>
    Public Property SelectUserGas2SelectedIndex() As Integer Implements IGasCalculatorView.SelectUserGas2SelectedIndex
        Get
            Return CboSelectGasUserGas2.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            CboSelectGasUserGas2.SelectedIndex = value
        End Set
    End Property
    ''' <summary>
    ''' Out-of-range values make the setter throw rather than being clamped to the nearest limit.
    ''' </summary>
    Public Property ViscosityCoffiecientUserGas2NumericUpDown() As Double Implements IGasCalculatorView.ViscosityCoffiecientUserGas2NumericUpDown
        Get
            Return CDbl(nudViscosityCoEfficientUserGas2.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityCoEfficientUserGas2.Value = CType(value, Decimal)
        End Set
    End Property
    Public Property ViscosityInterceptUserGas2NumericUpDown() As Double Implements IGasCalculatorView.ViscosityInterceptUserGas2NumericUpDown
        Get
            Return CDbl(nudViscosityInterceptUserGas2.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityInterceptUserGas2.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' The getter casts SelectedItem, so it works only while the selected item is a KeyValuePair(Of
    ''' String, String), such as the pairs this setter adds. An item of another type makes the cast
    ''' throw InvalidCastException.
    ''' </summary>
    Public Property SelectUserGas3Combo() As KeyValuePair(Of String, String) Implements IGasCalculatorView.SelectUserGas3Combo
        Get
            Return CType(CboSelectGasUserGas3.SelectedItem, KeyValuePair(Of String, String))
        End Get
        Set(ByVal value As KeyValuePair(Of String, String))
            CboSelectGasUserGas3.DisplayMember = "Value"
            CboSelectGasUserGas3.ValueMember = "Key"
            CboSelectGasUserGas3.Items.Add(value)
        End Set
    End Property
    ''' <summary>
    ''' A Double such as 44.01 enters the control as 44.01D and converts back to the nearest Double
    ''' when read.
    ''' </summary>
    Public Property MolecularWeightUserGas3NumericUpDown() As Double Implements IGasCalculatorView.MolecularWeightUserGas3NumericUpDown
        Get
            Return CDbl(nudMolecularWeightUserGas3.Value)
        End Get
        Set(ByVal value As Double)
            nudMolecularWeightUserGas3.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' As with the other slots, the index counts pairs from 0 in the order the combo setter
    ''' appended them.
    ''' </summary>
    Public Property SelectUserGas3SelectedIndex() As Integer Implements IGasCalculatorView.SelectUserGas3SelectedIndex
        Get
            Return CboSelectGasUserGas3.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            CboSelectGasUserGas3.SelectedIndex = value
        End Set
    End Property
    Public Property ViscosityCoffiecientUserGas3NumericUpDown() As Double Implements IGasCalculatorView.ViscosityCoffiecientUserGas3NumericUpDown
        Get
            Return CDbl(nudViscosityCoEfficientUserGas3.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityCoEfficientUserGas3.Value = CType(value, Decimal)
        End Set
    End Property
    Public Property ViscosityInterceptUserGas3NumericUpDown() As Double Implements IGasCalculatorView.ViscosityInterceptUserGas3NumericUpDown
        Get
            Return CDbl(nudViscosityInterceptUserGas3.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityInterceptUserGas3.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' DisplayMember "Value" shows each pair's Value text in the list, while ValueMember "Key"
    ''' makes the pair's Key the combo's SelectedValue.
    ''' </summary>
    Public Property SelectUserGas4Combo() As KeyValuePair(Of String, String) Implements IGasCalculatorView.SelectUserGas4Combo
        Get
            Return CType(CboSelectGasUserGas4.SelectedItem, KeyValuePair(Of String, String))
        End Get
        Set(ByVal value As KeyValuePair(Of String, String))
            CboSelectGasUserGas4.DisplayMember = "Value"
            CboSelectGasUserGas4.ValueMember = "Key"
            CboSelectGasUserGas4.Items.Add(value)
        End Set
    End Property
    Public Property MolecularWeightUserGas4NumericUpDown() As Double Implements IGasCalculatorView.MolecularWeightUserGas4NumericUpDown
        Get
            Return CDbl(nudMolecularWeightUserGas4.Value)
        End Get
        Set(ByVal value As Double)
            nudMolecularWeightUserGas4.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' An index equal to or above Items.Count throws ArgumentOutOfRangeException, so slot 4's pairs
    ''' must be added before its index is set.
    ''' </summary>
    Public Property SelectUserGas4SelectedIndex() As Integer Implements IGasCalculatorView.SelectUserGas4SelectedIndex
        Get
            Return CboSelectGasUserGas4.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            CboSelectGasUserGas4.SelectedIndex = value
        End Set
    End Property
    Public Property ViscosityCoffiecientUserGas4NumericUpDown() As Double Implements IGasCalculatorView.ViscosityCoffiecientUserGas4NumericUpDown
        Get
            Return CDbl(nudViscosityCoEfficientUserGas4.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityCoEfficientUserGas4.Value = CType(value, Decimal)
        End Set
    End Property
    Public Property ViscosityInterceptUserGas4NumericUpDown() As Double Implements IGasCalculatorView.ViscosityInterceptUserGas4NumericUpDown
        Get
            Return CDbl(nudViscosityInterceptUserGas4.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityInterceptUserGas4.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' Filled one pair per assignment like the other slots, and nothing here removes items.
    ''' </summary>
    Public Property SelectUserGas5Combo() As KeyValuePair(Of String, String) Implements IGasCalculatorView.SelectUserGas5Combo
        Get
            Return CType(CboSelectGasUserGas5.SelectedItem, KeyValuePair(Of String, String))
        End Get
        Set(ByVal value As KeyValuePair(Of String, String))
            CboSelectGasUserGas5.DisplayMember = "Value"
            CboSelectGasUserGas5.ValueMember = "Key"
            CboSelectGasUserGas5.Items.Add(value)
        End Set
    End Property
    Public Property MolecularWeightUserGas5NumericUpDown() As Double Implements IGasCalculatorView.MolecularWeightUserGas5NumericUpDown
        Get
            Return CDbl(nudMolecularWeightUserGas5.Value)
        End Get
        Set(ByVal value As Double)
            nudMolecularWeightUserGas5.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' After -1 is assigned there is no selection, and SelectUserGas5Combo then returns an empty
    ''' pair.
    ''' </summary>
    Public Property SelectUserGas5SelectedIndex() As Integer Implements IGasCalculatorView.SelectUserGas5SelectedIndex
        Get
            Return CboSelectGasUserGas5.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            CboSelectGasUserGas5.SelectedIndex = value
        End Set
    End Property
    Public Property ViscosityCoffiecientUserGas5NumericUpDown() As Double Implements IGasCalculatorView.ViscosityCoffiecientUserGas5NumericUpDown
        Get
            Return CDbl(nudViscosityCoEfficientUserGas5.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityCoEfficientUserGas5.Value = CType(value, Decimal)
        End Set
    End Property
    Public Property ViscosityInterceptUserGas5NumericUpDown() As Double Implements IGasCalculatorView.ViscosityInterceptUserGas5NumericUpDown
        Get
            Return CDbl(nudViscosityInterceptUserGas5.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityInterceptUserGas5.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' DisplayMember and ValueMember are set before Items.Add, so even the first pair is shown by
    ''' its Value text.
    ''' </summary>
    Public Property SelectUserGas6Combo() As KeyValuePair(Of String, String) Implements IGasCalculatorView.SelectUserGas6Combo
        Get
            Return CType(CboSelectGasUserGas6.SelectedItem, KeyValuePair(Of String, String))
        End Get
        Set(ByVal value As KeyValuePair(Of String, String))
            CboSelectGasUserGas6.DisplayMember = "Value"
            CboSelectGasUserGas6.ValueMember = "Key"
            CboSelectGasUserGas6.Items.Add(value)
        End Set
    End Property
    Public Property MolecularWeightUserGas6NumericUpDown() As Double Implements IGasCalculatorView.MolecularWeightUserGas6NumericUpDown
        Get
            Return CDbl(nudMolecularWeightUserGas6.Value)
        End Get
        Set(ByVal value As Double)
            nudMolecularWeightUserGas6.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' Reading this before any pair has been added gives -1.
    ''' </summary>
    Public Property SelectUserGas6SelectedIndex() As Integer Implements IGasCalculatorView.SelectUserGas6SelectedIndex
        Get
            Return CboSelectGasUserGas6.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            CboSelectGasUserGas6.SelectedIndex = value
        End Set
    End Property
    Public Property ViscosityCoffiecientUserGas6NumericUpDown() As Double Implements IGasCalculatorView.ViscosityCoffiecientUserGas6NumericUpDown
        Get
            Return CDbl(nudViscosityCoEfficientUserGas6.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityCoEfficientUserGas6.Value = CType(value, Decimal)
        End Set
    End Property
    Public Property ViscosityInterceptUserGas6NumericUpDown() As Double Implements IGasCalculatorView.ViscosityInterceptUserGas6NumericUpDown
        Get
            Return CDbl(nudViscosityInterceptUserGas6.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityInterceptUserGas6.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' The same pair assigned twice occupies indexes 0 and 1, and selecting either returns an equal
    ''' pair.
    ''' </summary>
    Public Property SelectUserGas7Combo() As KeyValuePair(Of String, String) Implements IGasCalculatorView.SelectUserGas7Combo
        Get
            Return CType(CboSelectGasUserGas7.SelectedItem, KeyValuePair(Of String, String))
        End Get
        Set(ByVal value As KeyValuePair(Of String, String))
            CboSelectGasUserGas7.DisplayMember = "Value"
            CboSelectGasUserGas7.ValueMember = "Key"
            CboSelectGasUserGas7.Items.Add(value)
        End Set
    End Property
    Public Property MolecularWeightUserGas7NumericUpDown() As Double Implements IGasCalculatorView.MolecularWeightUserGas7NumericUpDown
        Get
            Return CDbl(nudMolecularWeightUserGas7.Value)
        End Get
        Set(ByVal value As Double)
            nudMolecularWeightUserGas7.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' Assigning a different index raises SelectedIndexChanged on CboSelectGasUserGas7.
    ''' </summary>
    Public Property SelectUserGas7SelectedIndex() As Integer Implements IGasCalculatorView.SelectUserGas7SelectedIndex
        Get
            Return CboSelectGasUserGas7.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            CboSelectGasUserGas7.SelectedIndex = value
        End Set
    End Property
    Public Property ViscosityCoffiecientUserGas7NumericUpDown() As Double Implements IGasCalculatorView.ViscosityCoffiecientUserGas7NumericUpDown
        Get
            Return CDbl(nudViscosityCoEfficientUserGas7.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityCoEfficientUserGas7.Value = CType(value, Decimal)
        End Set
    End Property
    Public Property ViscosityInterceptUserGas7NumericUpDown() As Double Implements IGasCalculatorView.ViscosityInterceptUserGas7NumericUpDown
        Get
            Return CDbl(nudViscosityInterceptUserGas7.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityInterceptUserGas7.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' The getter reads SelectedItem, not SelectedValue, so it returns the whole pair rather than
    ''' the Key alone.
    ''' </summary>
    Public Property SelectUserGas8Combo() As KeyValuePair(Of String, String) Implements IGasCalculatorView.SelectUserGas8Combo
        Get
            Return CType(CboSelectGasUserGas8.SelectedItem, KeyValuePair(Of String, String))
        End Get
        Set(ByVal value As KeyValuePair(Of String, String))
            CboSelectGasUserGas8.DisplayMember = "Value"
            CboSelectGasUserGas8.ValueMember = "Key"
            CboSelectGasUserGas8.Items.Add(value)
        End Set
    End Property
    Public Property MolecularWeightUserGas8NumericUpDown() As Double Implements IGasCalculatorView.MolecularWeightUserGas8NumericUpDown
        Get
            Return CDbl(nudMolecularWeightUserGas8.Value)
        End Get
        Set(ByVal value As Double)
            nudMolecularWeightUserGas8.Value = CType(value, Decimal)
        End Set
    End Property
    Public Property SelectUserGas8SelectedIndex() As Integer Implements IGasCalculatorView.SelectUserGas8SelectedIndex
        Get
            Return CboSelectGasUserGas8.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            CboSelectGasUserGas8.SelectedIndex = value
        End Set
    End Property
    ''' <summary>
    ''' The same Double-to-Decimal rules apply: NaN or infinity throws OverflowException before the
    ''' range check.
    ''' </summary>
    Public Property ViscosityCoffiecientUserGas8NumericUpDown() As Double Implements IGasCalculatorView.ViscosityCoffiecientUserGas8NumericUpDown
        Get
            Return CDbl(nudViscosityCoEfficientUserGas8.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityCoEfficientUserGas8.Value = CType(value, Decimal)
        End Set
    End Property
    Public Property ViscosityInterceptUserGas8NumericUpDown() As Double Implements IGasCalculatorView.ViscosityInterceptUserGas8NumericUpDown
        Get
            Return CDbl(nudViscosityInterceptUserGas8.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityInterceptUserGas8.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' Slot 9's pairs are shown by Value and keyed by Key, as for every other slot.
    ''' </summary>
    Public Property SelectUserGas9Combo() As KeyValuePair(Of String, String) Implements IGasCalculatorView.SelectUserGas9Combo
        Get
            Return CType(CboSelectGasUserGas9.SelectedItem, KeyValuePair(Of String, String))
        End Get
        Set(ByVal value As KeyValuePair(Of String, String))
            CboSelectGasUserGas9.DisplayMember = "Value"
            CboSelectGasUserGas9.ValueMember = "Key"
            CboSelectGasUserGas9.Items.Add(value)
        End Set
    End Property
    Public Property MolecularWeightUserGas9NumericUpDown() As Double Implements IGasCalculatorView.MolecularWeightUserGas9NumericUpDown
        Get
            Return CDbl(nudMolecularWeightUserGas9.Value)
        End Get
        Set(ByVal value As Double)
            nudMolecularWeightUserGas9.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' The index only picks among pairs already appended to CboSelectGasUserGas9.
    ''' </summary>
    Public Property SelectUserGas9SelectedIndex() As Integer Implements IGasCalculatorView.SelectUserGas9SelectedIndex
        Get
            Return CboSelectGasUserGas9.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            CboSelectGasUserGas9.SelectedIndex = value
        End Set
    End Property
    Public Property ViscosityCoffiecientUserGas9NumericUpDown() As Double Implements IGasCalculatorView.ViscosityCoffiecientUserGas9NumericUpDown
        Get
            Return CDbl(nudViscosityCoEfficientUserGas9.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityCoEfficientUserGas9.Value = CType(value, Decimal)
        End Set
    End Property
    Public Property ViscosityInterceptUserGas9NumericUpDown() As Double Implements IGasCalculatorView.ViscosityInterceptUserGas9NumericUpDown
        Get
            Return CDbl(nudViscosityInterceptUserGas9.Value)
        End Get
        Set(ByVal value As Double)
            nudViscosityInterceptUserGas9.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' The last combo slot, filled by appending like the rest.
    ''' </summary>
    Public Property SelectUserGas10Combo() As KeyValuePair(Of String, String) Implements IGasCalculatorView.SelectUserGas10Combo
        Get
            Return CType(CboSelectGasUserGas10.SelectedItem, KeyValuePair(Of String, String))
        End Get
        Set(ByVal value As KeyValuePair(Of String, String))
            CboSelectGasUserGas10.DisplayMember = "Value"
            CboSelectGasUserGas10.ValueMember = "Key"
            CboSelectGasUserGas10.Items.Add(value)
        End Set
    End Property
    ''' <summary>
    ''' Uses the same Decimal conversion and range rules as slot 1's molecular weight.
    ''' </summary>
    Public Property MolecularWeightUserGas10NumericUpDown() As Double Implements IGasCalculatorView.MolecularWeightUserGas10NumericUpDown
        Get
            Return CDbl(nudMolecularWeightUserGas10.Value)
        End Get
        Set(ByVal value As Double)
            nudMolecularWeightUserGas10.Value = CType(value, Decimal)
        End Set
    End Property
    ''' <summary>
    ''' Setting -1 clears the choice, and any assignment that changes the index raises
    ''' SelectedIndexChanged on CboSelectGasUserGas10.
    ''' </summary>
    Public Property SelectUserGas10SelectedIndex() As Integer Implements IGasCalculatorView.SelectUserGas10SelectedIndex
        Get
            Return CboSelectGasUserGas10.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            CboSelectGasUserGas10.SelectedIndex = value
        End Set
    End Property

#End Region
End Class

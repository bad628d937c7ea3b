' Acts as the presenter between a gas calculator view and the preference data. It reads a
' PlugInDTO.IPreference object, runs its display names through the LanguageSet of a
' PlugInConstants instance, and pushes values, captions, combo items and selected indices into
' IGasCalculatorView properties. The preference lives in one field, exposed as PreferenceEntity,
' and every loader other than LoadUserGases dereferences it, so LoadUserGases (or the property
' setter) must run first. After that, blend-specific values are read with GetPropertyValue using a
' key the caller passes in. CalculateValuesOfViscosityAndMolecularWeight replaces the entity with
' the one the DataService returns, and SendControlsToDataService hands the GasCalculator section
' back. Every public Sub logs any exception as critical and rethrows it.
Imports PlugInBO.ExtensionMethods
Imports AnsurLng

''' <summary>
''' The constructor supplies the view once and nothing replaces it later, so one presenter always
''' writes to the same view. Beyond that view, the class only holds the data service, the language
''' helper, the preference entity and a scratch index.
''' </summary>
Public Class GasCalculatorPresenter

    ''' <summary>
    ''' Only the constructor sets this field. The load methods reach the form solely by assigning to
    ''' this view's properties and never read anything back from it.
    ''' </summary>
    Private IGasCalculatorViewObject As IGasCalculatorView
    ''' <summary>
    ''' Backing field for PreferenceEntity and the source of every value and caption shown. It is
    ''' Nothing after construction. LoadUserGases, CalculateValuesOfViscosityAndMolecularWeight or
    ''' an outside write to PreferenceEntity fills it. The methods sometimes read it through this
    ''' field and sometimes through the property. The getter returns this field, so both always read
    ''' the same object.
    ''' </summary>
    Private IPreferenceEntityObject As PlugInDTO.IPreference
    ''' <summary>
    ''' The constructor takes this from DataService.DataServiceObject instead of creating it with
    ''' New. It is used to load the whole preference, to load the GasCalculator section alone, to
    ''' recalculate viscosity and molecular weight, and to send the section back.
    ''' </summary>
    Private dataServiceObject As PlugInBO.DataService
    ''' <summary>
    ''' Only its LanguageSet is used here. Translate turns every display name and fixed key into the
    ''' text shown in the view, and every call in this class passes "VTPlus" as the first argument.
    ''' </summary>
    Private commonClassObject As Common.PlugInConstants
    ''' <summary>
    ''' LoadUserGases declares a parameter with this same name. Inside that method, preferenceObject
    ''' always means the parameter, not this field.
    ''' </summary>
    Private preferenceObject As New PlugInBO.PreferenceData
    ''' <summary>
    ''' Scratch index shared by LoadBlendItems and SetUserGasesSelectedIndex. No search resets it
    ''' first. When no list entry matches, the view receives the index from the previous search, or
    ''' 0 on a new presenter. When several entries match, the last one wins because each loop runs
    ''' to the end.
    ''' </summary>
    Dim setValue As Integer

    ''' <summary>
    ''' Decimal places the calculator shows and stores viscosity and molecular weight with.
    ''' </summary>
    Public Const defaultViscoitySignificantDigits As Integer = 1
    ''' <summary>
    ''' The counts 1 and 2 also appear as literals in the FormatNumber calls of
    ''' CalculateValuesOfViscosityAndMolecularWeight. To change the displayed precision, edit both
    ''' the constants and those calls.
    ''' </summary>
    Public Const defaultMolecularWeightSignificantDigits As Integer = 2

    ''' <summary>
    ''' Constructor of the GasCalculatorPresenter .
    ''' </summary>
    Public Sub New(ByVal objGasCalculatorView As IGasCalculatorView)
        ' Only wiring happens here; nothing is loaded into the view. The caller must next call
        ' LoadUserGases, or set PreferenceEntity, before using any other loader.
        Try
            ' Any exception in this block is logged and rethrown out of New. A failed construction
            ' therefore never hands the caller a half-wired presenter.
            Me.IGasCalculatorViewObject = objGasCalculatorView
            ' The data service comes from the DataServiceObject member of DataService rather than
            ' from a constructor call, so this presenter uses whatever instance that member
            ' returns.
            dataServiceObject = PlugInBO.DataService.DataServiceObject
            ' Each presenter gets its own PlugInConstants. Later code touches only its
            ' LanguageSet, to translate captions and list names.
            commonClassObject = New Common.PlugInConstants


        Catch ex As Common.GasFlowAnalyzerException
            ' All three handlers log the same critical message and rethrow with a bare Throw,
            ' which keeps the original exception and its stack trace. VB runs the first Catch
            ' whose type matches, so the specific types must stay ahead of System.Exception. VB
            ' strings have no escape sequences, so "\n " reaches the log as a backslash followed
            ' by n, not as a line break.
            Common.LogClass.LogMessages(Me, "Exception while initializing the components." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while initializing the components." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while initializing the components." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' It is used to send the value back to the dataService layer
    ''' </summary>
    Public Sub SendControlsToDataService()
        Try

            ' Passes only the GasCalculator part of PreferenceEntity to the data service, together
            ' with the element path string. If PreferenceEntity is still Nothing, the member
            ' access throws before the service is called. That NullReferenceException is not a
            ' GasFlowAnalyzerException, so the System.Exception handler logs it and rethrows it.
            dataServiceObject.SetGasCalculatorControlToXML("/DeviceCommunication/Devices/Device/Preference/GasCalculator", PreferenceEntity.GasCalculator)

        Catch ex As Common.GasFlowAnalyzerException
            ' The timestamp follows the message text with no separator, formatted by
            ' Date.Now.ToString() in the current culture. After logging, the exception goes back
            ' to the caller; nothing here retries the send.
            Common.LogClass.LogMessages(Me, "Exception while sending the values back to the DataService Layer." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while sending the values back to the DataService Layer." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while sending the values back to the DataService Layer." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is used to load the blendGas controls
    ''' </summary>
    Public Sub LoadBlendItems()
        Try
            'Load the blendGas combo

            For i As Integer = 0 To PreferenceEntity.GasCalculator.Calculator.BlendGas.ListValue.Length - 1
                ' Compares the stored blend selection with each entry's ListValueID, and the
                ' matching position becomes the selected index after the loop. For example, with
                ' entry IDs A, B, C and SetValue B, setValue ends as 1. The loop bound reads
                ' through PreferenceEntity while the body reads the field, but both are the same
                ' object.
                If IPreferenceEntityObject.GasCalculator.Calculator.BlendGas.SetValue = IPreferenceEntityObject.GasCalculator.Calculator.BlendGas.ListValue(i).ListValueID Then
                    setValue = i
                End If

                ' Each assignment hands the view one pair. The key is the untranslated ListValueID
                ' and the value is the translated display name, so the view receives the
                ' language-independent ID along with the text it shows. Items arrive in list
                ' order, which keeps their positions aligned with the index found above.
                IGasCalculatorViewObject.BlendGasCombo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasCalculator.Calculator.BlendGas.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.BlendGas.ListValue(i).DisplayName))
            Next
            ' Applied only after the loop, so the index refers to a position among the items
            ' already handed over. If the list is empty, the loop does nothing and the view
            ' receives whatever setValue already held.
            IGasCalculatorViewObject.BlendGasSelectedIndex = setValue
            ' The caption comes from the BlendGas node's own DisplayName through Translate. The
            ' label text follows the preference data and the language set rather than a fixed
            ' string.
            IGasCalculatorViewObject.BlendGasLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.BlendGas.DisplayName.ToString())


        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while loading the values in to the BlendGas controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the values in to the BlendGas controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the values in to the BlendGas controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is used to load the UserGas controls
    ''' </summary>
    Public Sub LoadUserGases(ByVal preferenceObject As PlugInDTO.IPreference)
        Try
            ' Here preferenceObject is the parameter, which hides the field of the same name. With
            ' Nothing, a complete preference is loaded from the data service. With an object, the
            ' method adopts that object and loads only its GasCalculator section, and only when it
            ' is missing. No other section of the caller's object is assigned here.
            If preferenceObject Is Nothing Then
                ' This assignment is what makes the presenter usable. Every later loader reads
                ' IPreferenceEntityObject, which is Nothing until this point.
                Me.PreferenceEntity = dataServiceObject.LoadPreference()
            Else
                Me.PreferenceEntity = preferenceObject
                ' The test goes through the property, which returns the object just stored, so it
                ' checks the caller's own object.
                If PreferenceEntity.GasCalculator Is Nothing Then
                    ' The loaded section is attached to the caller's object itself. Because the
                    ' caller passed an interface reference to that object, the caller sees the
                    ' filled GasCalculator after this method returns.
                    Me.PreferenceEntity.GasCalculator = dataServiceObject.LoadGasCalculator()
                End If
            End If

            ' Fills the ten user-gas type combos, one loop each, with ID and translated-name pairs
            ' built the same way as for the blend combo. These combos get their items here but no
            ' selection; SetUserGasesSelectedIndex picks the positions later using a blend key.
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.GasType.ListValue.Length - 1
                IGasCalculatorViewObject.SelectUserGas1Combo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.GasType.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.GasType.ListValue(i).DisplayName))
            Next
            ' UserGas2 through UserGas10 repeat this pattern with their own GasType lists, which
            ' may differ in length. A change to one loop usually has to be copied to all ten, and
            ' to the matching searches in SetUserGasesSelectedIndex.
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.GasType.ListValue.Length - 1
                IGasCalculatorViewObject.SelectUserGas2Combo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.GasType.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.GasType.ListValue(i).DisplayName))
            Next
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.GasType.ListValue.Length - 1
                IGasCalculatorViewObject.SelectUserGas3Combo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.GasType.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.GasType.ListValue(i).DisplayName))
            Next
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.GasType.ListValue.Length - 1
                IGasCalculatorViewObject.SelectUserGas4Combo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.GasType.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.GasType.ListValue(i).DisplayName))
            Next
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.GasType.ListValue.Length - 1
                IGasCalculatorViewObject.SelectUserGas5Combo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.GasType.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.GasType.ListValue(i).DisplayName))
            Next
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.GasType.ListValue.Length - 1
                IGasCalculatorViewObject.SelectUserGas6Combo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.GasType.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.GasType.ListValue(i).DisplayName))
            Next
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.GasType.ListValue.Length - 1
                IGasCalculatorViewObject.SelectUserGas7Combo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.GasType.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.GasType.ListValue(i).DisplayName))
            Next
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.GasType.ListValue.Length - 1
                IGasCalculatorViewObject.SelectUserGas8Combo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.GasType.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.GasType.ListValue(i).DisplayName))
            Next
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.GasType.ListValue.Length - 1
                IGasCalculatorViewObject.SelectUserGas9Combo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.GasType.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.GasType.ListValue(i).DisplayName))
            Next
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.GasType.ListValue.Length - 1
                IGasCalculatorViewObject.SelectUserGas10Combo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.GasType.ListValue(i).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.GasType.ListValue(i).DisplayName))
            Next

            'group box name
            IGasCalculatorViewObject.GasCalculatorTitle = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.DisplayName.ToString())
            'group tab names
            IGasCalculatorViewObject.CalculatorPageName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.DisplayName.ToString())
            ' The captions for the group box and the two pages come from the DisplayName of the
            ' GasCalculator, Calculator and CustomGases nodes. Changing those display names in the
            ' preference changes what the pages are called.
            IGasCalculatorViewObject.CustomGasesPageName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.DisplayName.ToString())

            'window relatedLabels
            IGasCalculatorViewObject.OKButtonName = commonClassObject.LanguageSet.Translate("VTPlus", "20258::OK")
            ' The OK and Cancel captions use fixed translation keys instead of preference display
            ' names, so they do not depend on which preference was loaded.
            IGasCalculatorViewObject.CancelButtonName = commonClassObject.LanguageSet.Translate("VTPlus", "20259::Cancel")


        Catch ex As Common.GasFlowAnalyzerException
            ' A failure part-way leaves the earlier combos filled and the later combos, captions
            ' and button texts unset. PreferenceEntity already holds the new object in that case,
            ' because it was assigned before the loops ran.
            Common.LogClass.LogMessages(Me, "Exception while loading the values in to the UserGas controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the values in to the UserGas controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the values in to the UserGas controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is used to load the calculator controls
    ''' </summary>
    Public Sub LoadCalculatorControls(ByVal strBlendGasSetValue As String, ByRef isGasCalculatorLoaded As Boolean)
        Try
            ' Cleared first, so the caller's variable reads True only after every control below
            ' has been filled. If any read or translation throws, control jumps to a handler and
            ' the final True assignment is never reached.
            isGasCalculatorLoaded = False

            ' Each gas fills four view members: the inspiratory and expiratory values and the
            ' balance-gas flag, each picked with GetPropertyValue using the key passed in, plus a
            ' translated caption. The value read depends on that key, so calling this again with
            ' another key refills the same controls with that key's values.
            IGasCalculatorViewObject.InspiratoryN2NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.N2.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryN2NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.N2.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            ' For the five named gases the balance-gas flag goes to a ...CheckedValue property.
            ' For Custom1 to Custom10 the matching view property is ...Checked instead.
            IGasCalculatorViewObject.N2CheckedValue = IPreferenceEntityObject.GasCalculator.Calculator.N2.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.N2ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.N2.DisplayName.ToString())

            ' O2, CO2, N2O and He follow the same four-step order as N2, each reading its own node
            ' under Calculator.
            IGasCalculatorViewObject.InspiratoryO2NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.O2.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryO2NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.O2.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.O2CheckedValue = IPreferenceEntityObject.GasCalculator.Calculator.O2.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.O2ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.O2.DisplayName.ToString())

            IGasCalculatorViewObject.InspiratoryCO2NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.CO2.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryCO2NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.CO2.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.CO2CheckedValue = IPreferenceEntityObject.GasCalculator.Calculator.CO2.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.CO2ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.CO2.DisplayName.ToString())

            IGasCalculatorViewObject.InspiratoryN2ONumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.N2O.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryN2ONumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.N2O.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.N2OCheckedValue = IPreferenceEntityObject.GasCalculator.Calculator.N2O.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.N2OButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.N2O.DisplayName.ToString())

            IGasCalculatorViewObject.InspiratoryHeNumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.He.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryHeNumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.He.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.HeCheckedValue = IPreferenceEntityObject.GasCalculator.Calculator.He.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            ' VB names are case-insensitive, so HEButtonName binds to the view member regardless
            ' of case, even though the value properties spell He.
            IGasCalculatorViewObject.HEButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.He.DisplayName.ToString())

            ' Custom1 to Custom10 repeat the pattern for their own Calculator nodes. Their
            ' captions also come from each node's DisplayName, so user-defined gases get the names
            ' stored in the preference.
            IGasCalculatorViewObject.InspiratoryCustom1NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom1.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryCustom1NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom1.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom1Checked = IPreferenceEntityObject.GasCalculator.Calculator.Custom1.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom1ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.Custom1.DisplayName.ToString())

            IGasCalculatorViewObject.InspiratoryCustom2NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom2.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryCustom2NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom2.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom2Checked = IPreferenceEntityObject.GasCalculator.Calculator.Custom2.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom2ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.Custom2.DisplayName.ToString())

            IGasCalculatorViewObject.InspiratoryCustom3NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom3.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryCustom3NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom3.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom3Checked = IPreferenceEntityObject.GasCalculator.Calculator.Custom3.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom3ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.Custom3.DisplayName.ToString())

            IGasCalculatorViewObject.InspiratoryCustom4NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom4.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryCustom4NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom4.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom4Checked = IPreferenceEntityObject.GasCalculator.Calculator.Custom4.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom4ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.Custom4.DisplayName.ToString())

            IGasCalculatorViewObject.InspiratoryCustom5NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom5.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryCustom5NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom5.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom5Checked = IPreferenceEntityObject.GasCalculator.Calculator.Custom5.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom5ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.Custom5.DisplayName.ToString())

            IGasCalculatorViewObject.InspiratoryCustom6NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom6.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            ' Custom6 and Custom7 read some values through PreferenceEntity and others through the
            ' field. Since the getter returns the field, all of them come from the same object.
            IGasCalculatorViewObject.ExpiratoryCustom6NumericUpDown = PreferenceEntity.GasCalculator.Calculator.Custom6.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom6Checked = PreferenceEntity.GasCalculator.Calculator.Custom6.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom6ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.Custom6.DisplayName.ToString())

            IGasCalculatorViewObject.InspiratoryCustom7NumericUpDown = PreferenceEntity.GasCalculator.Calculator.Custom7.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryCustom7NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom7.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom7Checked = IPreferenceEntityObject.GasCalculator.Calculator.Custom7.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom7ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.Custom7.DisplayName.ToString())

            IGasCalculatorViewObject.InspiratoryCustom8NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom8.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryCustom8NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom8.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom8Checked = IPreferenceEntityObject.GasCalculator.Calculator.Custom8.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom8ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.Custom8.DisplayName.ToString())

            IGasCalculatorViewObject.InspiratoryCustom9NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom9.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryCustom9NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom9.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom9Checked = IPreferenceEntityObject.GasCalculator.Calculator.Custom9.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom9ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.Custom9.DisplayName.ToString())

            IGasCalculatorViewObject.InspiratoryCustom10NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom10.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryCustom10NumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Custom10.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom10Checked = IPreferenceEntityObject.GasCalculator.Calculator.Custom10.BalanceGas.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.Custom10ButtonName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.Custom10.DisplayName.ToString())

            ' Temperature and humidity live under Settings rather than directly under Calculator.
            ' Each has inspiratory and expiratory values and a label, but no balance-gas flag or
            ' button caption.
            IGasCalculatorViewObject.InspiratoryTemperatureNumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryTemperatureNumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.TemperatureLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.Settings.Temperature.DisplayName.ToString())
            IGasCalculatorViewObject.InspiratoryHumidityNumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Settings.Humidity.Inspiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.ExpiratoryHumidityNumericUpDown = IPreferenceEntityObject.GasCalculator.Calculator.Settings.Humidity.Expiratory.Value.GetPropertyValue(strBlendGasSetValue)
            IGasCalculatorViewObject.HumidityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.Calculator.Settings.Humidity.DisplayName.ToString())
            ' Reached only when every assignment above has succeeded.
            isGasCalculatorLoaded = True
        Catch ex As Common.GasFlowAnalyzerException
            ' An exception here leaves the controls assigned before the failing line showing the
            ' new key's values and the rest showing what they had before, because nothing is
            ' rolled back.
            Common.LogClass.LogMessages(Me, "Exception while loading the values in to Calculator controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the values in to Calculator controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the values in to Calculator controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is to calculate the values of Viscosity and MolecularWeight
    ''' </summary>
    Public Sub CalculateValuesOfViscosityAndMolecularWeight(ByVal blendGasSetValue As String)
        ' Sends the blend key and the current entity to the data service, and whatever it returns
        ' becomes the new PreferenceEntity. If it returns Nothing, the reads below throw, and the
        ' exception is logged and rethrown.
        Try
            ' Call CalculateGasCalculatorValues of DataService layer to calculate the values of viscosity and MolecularWeight
            PreferenceEntity = dataServiceObject.CalculateGasCalculatorValues(blendGasSetValue, PreferenceEntity)
            ' The recalculated entity must be stored before these reads; reading first would
            ' display the previous results. FormatNumber is given one digit after the decimal, the
            ' default leading-digit setting and parentheses for negatives, so 18.46 shows as 18.5
            ' and -12.34 as (12.3).
            IGasCalculatorViewObject.InspiratoryViscosityTextBox = FormatNumber(PreferenceEntity.GasCalculator.Calculator.Settings.Viscosity.Inspiratory.Value.GetPropertyValue(blendGasSetValue), 1, TriState.UseDefault, TriState.True)
            IGasCalculatorViewObject.ExpiratoryViscosityTextBox = FormatNumber(PreferenceEntity.GasCalculator.Calculator.Settings.Viscosity.Expiratory.Value.GetPropertyValue(blendGasSetValue), 1, TriState.UseDefault, TriState.True)
            ' Molecular weight uses two digits, so 28.9647 shows as 28.96 and -3.456 as (3.46).
            ' These two lines read the field while the viscosity lines read the property. After
            ' the reassignment above, both refer to the entity the data service returned.
            IGasCalculatorViewObject.InspiratoryMolecularWeightTextBox = FormatNumber(IPreferenceEntityObject.GasCalculator.Calculator.Settings.MolecularWeight.Inspiratory.Value.GetPropertyValue(blendGasSetValue), 2, TriState.UseDefault, TriState.True)
            IGasCalculatorViewObject.ExpiratoryMolecularWeightTextBox = FormatNumber(IPreferenceEntityObject.GasCalculator.Calculator.Settings.MolecularWeight.Expiratory.Value.GetPropertyValue(blendGasSetValue), 2, TriState.UseDefault, TriState.True)

        Catch ex As Common.GasFlowAnalyzerException
            ' If the data service call itself fails, PreferenceEntity keeps the previous entity
            ' because the assignment never happens. If a later read or format fails, the new
            ' entity is already stored while some text boxes still show old text.
            Common.LogClass.LogMessages(Me, "Exception while calculatiing the values of Viscosity and MolecularWeight." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while calculatiing the values of Viscosity and MolecularWeight." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while calculatiing the values of Viscosity and MolecularWeight." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is used to load the userGas1 controls
    ''' </summary>
    Public Sub LoadUserGas1Controls(ByVal userGas1Value As String)
        Try
            ' Shows molecular weight, viscosity coefficient and viscosity intercept for user gas
            ' 1, each read with GetPropertyValue using the argument as key. Only the UserGas1
            ' branch of CustomGases is read, so controls for the other nine user gases are left as
            ' they were.
            IGasCalculatorViewObject.MolecularWeightUserGas1NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.MolecularWeight.Value.GetPropertyValue(userGas1Value)
            IGasCalculatorViewObject.ViscosityCoffiecientUserGas1NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.ViscosityCoefficient.Value.GetPropertyValue(userGas1Value)
            IGasCalculatorViewObject.ViscosityInterceptUserGas1NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.ViscosityIntercept.Value.GetPropertyValue(userGas1Value)

            ' The three labels use each node's DisplayName and do not depend on userGas1Value, so
            ' repeated calls rewrite the same text.
            IGasCalculatorViewObject.MolecularWeight1Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.MolecularWeight.DisplayName.ToString())

            IGasCalculatorViewObject.ViscosityCoffiecient1Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.ViscosityCoefficient.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityIntercept1Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.ViscosityIntercept.DisplayName.ToString())

        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas1 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas1 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas1 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' It is used to load the userGas2 controls
    ''' </summary>
    Public Sub LoadUserGas2Controls(ByVal userGas2Value As String)
        Try

            ' Same three values and three labels as for user gas 1, taken from UserGas2 with the
            ' key passed in. Adding a field to one LoadUserGasNControls method means adding it to
            ' all ten and to the view.
            IGasCalculatorViewObject.MolecularWeightUserGas2NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.MolecularWeight.Value.GetPropertyValue(userGas2Value)
            IGasCalculatorViewObject.ViscosityCoffiecientUserGas2NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.ViscosityCoefficient.Value.GetPropertyValue(userGas2Value)
            IGasCalculatorViewObject.ViscosityInterceptUserGas2NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.ViscosityIntercept.Value.GetPropertyValue(userGas2Value)

            IGasCalculatorViewObject.MolecularWeight2Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.MolecularWeight.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityCoffiecient2Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.ViscosityCoefficient.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityIntercept2Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.ViscosityIntercept.DisplayName.ToString())

        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas2 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas2 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas2 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' It is used to load the userGas3 controls
    ''' </summary>
    Public Sub LoadUserGas3Controls(ByVal userGas3Value As String)
        Try

            ' The numeric controls receive what GetPropertyValue returns, with no rounding or
            ' formatting. The calculated viscosity and molecular weight text boxes, by contrast,
            ' go through FormatNumber.
            IGasCalculatorViewObject.MolecularWeightUserGas3NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.MolecularWeight.Value.GetPropertyValue(userGas3Value)
            IGasCalculatorViewObject.ViscosityCoffiecientUserGas3NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.ViscosityCoefficient.Value.GetPropertyValue(userGas3Value)
            IGasCalculatorViewObject.ViscosityInterceptUserGas3NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.ViscosityIntercept.Value.GetPropertyValue(userGas3Value)
            IGasCalculatorViewObject.MolecularWeight3Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.MolecularWeight.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityCoffiecient3Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.ViscosityCoefficient.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityIntercept3Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.ViscosityIntercept.DisplayName.ToString())

        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas3 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas3 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas3 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is used to load the userGas4 controls
    ''' </summary>
    Public Sub LoadUserGas4Controls(ByVal userGas4Value As String)
        Try
            ' If UserGas4 or any node on these paths is Nothing, the resulting
            ' NullReferenceException is logged with the UserGas4 message and rethrown, and any
            ' controls assigned before it keep their new values.
            IGasCalculatorViewObject.MolecularWeightUserGas4NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.MolecularWeight.Value.GetPropertyValue(userGas4Value)
            IGasCalculatorViewObject.ViscosityCoffiecientUserGas4NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.ViscosityCoefficient.Value.GetPropertyValue(userGas4Value)
            IGasCalculatorViewObject.ViscosityInterceptUserGas4NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.ViscosityIntercept.Value.GetPropertyValue(userGas4Value)
            IGasCalculatorViewObject.MolecularWeight4Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.MolecularWeight.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityCoffiecient4Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.ViscosityCoefficient.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityIntercept4Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.ViscosityIntercept.DisplayName.ToString())

        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas4 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas4 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas4 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is used to load the userGas5 controls
    ''' </summary>
    Public Sub LoadUserGas5Controls(ByVal userGas5Value As String)
        Try

            ' Nothing here ties the argument to the selection made by SetUserGasesSelectedIndex;
            ' the caller decides which key's values user gas 5 shows.
            IGasCalculatorViewObject.MolecularWeightUserGas5NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.MolecularWeight.Value.GetPropertyValue(userGas5Value)
            IGasCalculatorViewObject.ViscosityCoffiecientUserGas5NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.ViscosityCoefficient.Value.GetPropertyValue(userGas5Value)
            IGasCalculatorViewObject.ViscosityInterceptUserGas5NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.ViscosityIntercept.Value.GetPropertyValue(userGas5Value)
            IGasCalculatorViewObject.MolecularWeight5Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.MolecularWeight.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityCoffiecient5Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.ViscosityCoefficient.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityIntercept5Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.ViscosityIntercept.DisplayName.ToString())
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas5 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas5 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas5 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is used to load the userGas6 controls
    ''' </summary>
    Public Sub LoadUserGas6Controls(ByVal userGas6Value As String)
        Try

            ' The Me qualifier is optional. These lines address the same field and view members as
            ' the unqualified lines below.
            Me.IGasCalculatorViewObject.MolecularWeightUserGas6NumericUpDown = Me.IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.MolecularWeight.Value.GetPropertyValue(userGas6Value)
            Me.IGasCalculatorViewObject.ViscosityCoffiecientUserGas6NumericUpDown = Me.IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.ViscosityCoefficient.Value.GetPropertyValue(userGas6Value)
            Me.IGasCalculatorViewObject.ViscosityInterceptUserGas6NumericUpDown = Me.IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.ViscosityIntercept.Value.GetPropertyValue(userGas6Value)
            IGasCalculatorViewObject.MolecularWeight6Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.MolecularWeight.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityCoffiecient6Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.ViscosityCoefficient.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityIntercept6Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.ViscosityIntercept.DisplayName.ToString())

        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas6 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas6 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas6 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is used to load the userGas7 controls
    ''' </summary>
    Public Sub LoadUserGas7Controls(ByVal userGas7Value As String)
        Try

            ' Values come from the current PreferenceEntity. After
            ' CalculateValuesOfViscosityAndMolecularWeight replaces the entity, calling this again
            ' shows values from the new object.
            IGasCalculatorViewObject.MolecularWeightUserGas7NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.MolecularWeight.Value.GetPropertyValue(userGas7Value)
            IGasCalculatorViewObject.ViscosityCoffiecientUserGas7NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.ViscosityCoefficient.Value.GetPropertyValue(userGas7Value)
            IGasCalculatorViewObject.ViscosityInterceptUserGas7NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.ViscosityIntercept.Value.GetPropertyValue(userGas7Value)
            IGasCalculatorViewObject.MolecularWeight7Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.MolecularWeight.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityCoffiecient7Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.ViscosityCoefficient.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityIntercept7Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.ViscosityIntercept.DisplayName.ToString())

        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas7 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas7 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas7 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is used to load the userGas8 controls
    ''' </summary>
    Public Sub LoadUserGas8Controls(ByVal userGas8Value As String)
        Try

            ' Only reads the entity and writes to the view; nothing in the preference changes
            ' here, so SendControlsToDataService would pass back the same data as before this
            ' call.
            IGasCalculatorViewObject.MolecularWeightUserGas8NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.MolecularWeight.Value.GetPropertyValue(userGas8Value)
            IGasCalculatorViewObject.ViscosityCoffiecientUserGas8NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.ViscosityCoefficient.Value.GetPropertyValue(userGas8Value)
            IGasCalculatorViewObject.ViscosityInterceptUserGas8NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.ViscosityIntercept.Value.GetPropertyValue(userGas8Value)
            IGasCalculatorViewObject.MolecularWeight8Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.MolecularWeight.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityCoffiecient8Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.ViscosityCoefficient.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityIntercept8Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.ViscosityIntercept.DisplayName.ToString())
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas8 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas8 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas8 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is used to load the userGas9 controls
    ''' </summary>
    Public Sub LoadUserGas9Controls(ByVal userGas9Value As String)
        Try

            ' The order of assignments, molecular weight, coefficient and then intercept, is the
            ' same in all ten methods. Each view member's number must match the UserGas node it
            ' reads for the right controls to be filled.
            IGasCalculatorViewObject.MolecularWeightUserGas9NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.MolecularWeight.Value.GetPropertyValue(userGas9Value)
            IGasCalculatorViewObject.ViscosityCoffiecientUserGas9NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.ViscosityCoefficient.Value.GetPropertyValue(userGas9Value)
            IGasCalculatorViewObject.ViscosityInterceptUserGas9NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.ViscosityIntercept.Value.GetPropertyValue(userGas9Value)
            IGasCalculatorViewObject.MolecularWeight9Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.MolecularWeight.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityCoffiecient9Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.ViscosityCoefficient.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityIntercept9Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.ViscosityIntercept.DisplayName.ToString())

        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas9 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas9 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas9 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is used to load the userGas10 controls
    ''' </summary>
    Public Sub LoadUserGas10Controls(ByVal userGas10Value As String)
        Try
            ' The number 10 appears in the node name UserGas10 and in every view member name on
            ' these lines. A copy made from another method must change every occurrence, or it
            ' fills the wrong controls.
            IGasCalculatorViewObject.MolecularWeightUserGas10NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.MolecularWeight.Value.GetPropertyValue(userGas10Value)
            IGasCalculatorViewObject.ViscosityCoffiecientUserGas10NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.ViscosityCoefficient.Value.GetPropertyValue(userGas10Value)
            IGasCalculatorViewObject.ViscosityInterceptUserGas10NumericUpDown = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.ViscosityIntercept.Value.GetPropertyValue(userGas10Value)
            IGasCalculatorViewObject.MolecularWeight10Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.MolecularWeight.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityCoffiecient10Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.ViscosityCoefficient.DisplayName.ToString())
            IGasCalculatorViewObject.ViscosityIntercept10Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.ViscosityIntercept.DisplayName.ToString())
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas10 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas10 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while loading the UserGas10 controls." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' It is used to change the userGas controls based on BlendGas set value from setCombobox
    ''' </summary>
    Public Sub SetUserGasesSelectedIndex(ByVal strBlendGasSetValue As String)
        Try
            ' For each of the ten user gases, this finds the position in its GasType list whose ID
            ' equals the gas type stored for the given blend key. It selects that position in the
            ' matching combo and then sets the combo's translated label. The positions refer to
            ' the same lists LoadUserGases handed to the combos, so both must walk them in the
            ' same order.
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.GasType.ListValue.Length - 1
                ' GetPropertyValue is evaluated with the same key on every pass, and only the list
                ' entry changes. For example, with entry IDs X, Y, Z and a stored type of Z,
                ' setValue ends as 2.
                If IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.GasType.GetPropertyValue(strBlendGasSetValue) = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.GasType.ListValue(i).ListValueID Then
                    setValue = i
                End If
            Next
            ' setValue is not reset between the ten searches. A user gas whose stored type matches
            ' nothing gets the index found for the previous user gas; for UserGas1 that is the
            ' value left by LoadBlendItems or an earlier call.
            IGasCalculatorViewObject.SelectUserGas1SelectedIndex = setValue
            ' The label is set right after its combo's index. Both come from the same UserGas1
            ' GasType node, so the label and the list always describe the same setting.
            IGasCalculatorViewObject.UserGas1Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas1.GasType.DisplayName.ToString())
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.GasType.ListValue.Length - 1
                If IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.GasType.GetPropertyValue(strBlendGasSetValue) = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.GasType.ListValue(i).ListValueID Then
                    setValue = i
                End If
            Next
            IGasCalculatorViewObject.SelectUserGas2SelectedIndex = setValue
            IGasCalculatorViewObject.UserGas2Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas2.GasType.DisplayName.ToString())
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.GasType.ListValue.Length - 1
                If IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.GasType.GetPropertyValue(strBlendGasSetValue) = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.GasType.ListValue(i).ListValueID Then
                    setValue = i
                End If
            Next
            IGasCalculatorViewObject.SelectUserGas3SelectedIndex = setValue
            IGasCalculatorViewObject.UserGas3Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas3.GasType.DisplayName.ToString())
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.GasType.ListValue.Length - 1
                If IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.GasType.GetPropertyValue(strBlendGasSetValue) = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.GasType.ListValue(i).ListValueID Then
                    setValue = i
                End If
            Next
            IGasCalculatorViewObject.SelectUserGas4SelectedIndex = setValue
            IGasCalculatorViewObject.UserGas4Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas4.GasType.DisplayName.ToString())
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.GasType.ListValue.Length - 1
                If IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.GasType.GetPropertyValue(strBlendGasSetValue) = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.GasType.ListValue(i).ListValueID Then
                    setValue = i
                End If
            Next
            IGasCalculatorViewObject.SelectUserGas5SelectedIndex = setValue
            IGasCalculatorViewObject.UserGas5Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas5.GasType.DisplayName.ToString())
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.GasType.ListValue.Length - 1
                If IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.GasType.GetPropertyValue(strBlendGasSetValue) = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.GasType.ListValue(i).ListValueID Then
                    setValue = i
                End If
            Next
            IGasCalculatorViewObject.SelectUserGas6SelectedIndex = setValue
            IGasCalculatorViewObject.UserGas6Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas6.GasType.DisplayName.ToString())
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.GasType.ListValue.Length - 1
                If IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.GasType.GetPropertyValue(strBlendGasSetValue) = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.GasType.ListValue(i).ListValueID Then
                    setValue = i
                End If
            Next
            IGasCalculatorViewObject.SelectUserGas7SelectedIndex = setValue
            IGasCalculatorViewObject.UserGas7Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas7.GasType.DisplayName.ToString())
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.GasType.ListValue.Length - 1
                If IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.GasType.GetPropertyValue(strBlendGasSetValue) = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.GasType.ListValue(i).ListValueID Then
                    setValue = i
                End If
            Next
            IGasCalculatorViewObject.SelectUserGas8SelectedIndex = setValue
            IGasCalculatorViewObject.UserGas8Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas8.GasType.DisplayName.ToString())
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.GasType.ListValue.Length - 1
                If IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.GasType.GetPropertyValue(strBlendGasSetValue) = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.GasType.ListValue(i).ListValueID Then
                    setValue = i
                End If
            Next
            IGasCalculatorViewObject.SelectUserGas9SelectedIndex = setValue
            IGasCalculatorViewObject.UserGas9Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas9.GasType.DisplayName.ToString())
            For i As Integer = 0 To IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.GasType.ListValue.Length - 1
                If IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.GasType.GetPropertyValue(strBlendGasSetValue) = IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.GasType.ListValue(i).ListValueID Then
                    setValue = i
                End If
            Next

            ' Last of the ten searches. setValue keeps this index afterwards, and a later
            ' LoadBlendItems or SetUserGasesSelectedIndex call starts from it if its first search
            ' finds nothing.
            IGasCalculatorViewObject.SelectUserGas10SelectedIndex = setValue
            IGasCalculatorViewObject.UserGas10Label = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.CustomGases.UserGas10.GasType.DisplayName.ToString())


        Catch ex As Common.GasFlowAnalyzerException
            ' As in LoadCalculatorControls, combos handled before a failure keep their new index
            ' and label, while those after it keep their old ones.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the controls of UserGas." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the controls of UserGas." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        Catch ex As System.Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the controls of UserGas." & Date.Now.ToString() & "\n " & ex.StackTrace, Common.EnumMessageType.CRTICIAL)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Plain wrapper over IPreferenceEntityObject with no checks or notifications. Setting it from
    ''' outside supplies the entity without LoadUserGases, but then no combo items, page captions or
    ''' button texts are loaded.
    ''' </summary>
    Public Property PreferenceEntity() As PlugInDTO.IPreference
        Get
            Return IPreferenceEntityObject
        End Get
        Set(ByVal Value As PlugInDTO.IPreference)
            IPreferenceEntityObject = Value
        End Set
    End Property

End Class

' Fills an advanced gas settings view from a preference object. The constructor keeps the view and
' creates a PlugInConstants whose LanguageSet translates display names. LoadControls then copies
' the inspiratory and expiratory temperature, viscosity, molecular weight and relative humidity
' set values into the view. It also puts translated names on their labels, on the group captions
' and on the gas calculator button. The constructor must run before LoadControls, which relies on
' both fields it sets.
Imports System
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports Common
Imports PlugInDTO

''' <summary>
''' Keeps only the view, the translation holder and the last preference loaded, and never reads
''' values back from the view.
''' </summary>
Public Class AdvanceGasPresenter
#Region "Data Member"
    ''' <summary>
    ''' The view that receives every value and translated label; it is set once in the constructor.
    ''' </summary>
    Private IAdvanceViewObject As IAdvancedView
    ''' <summary>
    ''' Supplies LanguageSet, whose Translate turns a stored display name into the text shown on
    ''' screen.
    ''' </summary>
    Private commonClassObject As PlugInConstants
    ''' <summary>
    ''' The last preference passed to LoadControls; it stays Nothing until the first call.
    ''' </summary>
    Private IPreferenceEntityObject As IPreference
#End Region
#Region "Constructor"
    Public Sub New(ByVal objView As IAdvancedView)
        ' Each handler logs a message with the current local time and the stack trace, then
        ' rethrows with Throw so the caller receives the original exception and its stack
        ' unchanged.
        Try
            IAdvanceViewObject = objView
            commonClassObject = New PlugInConstants()
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception when creating new instance of the class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch comEx As COMException
            LogClass.LogMessages(Me, "Exception when creating new instance of the class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch notExpectedException As Exception
            ' Catches anything not matched by the two more specific handlers above, which must
            ' stay first for them to be reached.
            LogClass.LogMessages(Me, "Exception when creating new instance of the class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & notExpectedException.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
#End Region
#Region "public Methods"

    ''' <summary>
    ''' objPreference, its AdvanceGasSettingsField and both gas setting groups must be present,
    ''' because a missing one raises a NullReferenceException partway through and leaves the view
    ''' partly filled. Set values go straight to the view, and only display names pass through
    ''' Translate.
    ''' </summary>
    Public Sub LoadControls(ByVal objPreference As IPreference)
        ' Stored so the preference stays on the presenter after loading.
        IPreferenceEntityObject = objPreference
        'Gas Settings- Expiratory Molecular Weight Label 
        IAdvanceViewObject.ExpiratoryMolecularWeightLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.DisplayName)
        'Read Inspiratory Gas Setting Inspiratory Temperature 
        IAdvanceViewObject.InspiratoryTemperatureNumericUpDown = IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.SetValue
        'Gas Settings- Inspiratory Temperature Label
        IAdvanceViewObject.InspiratoryTemperatureLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.DisplayName.ToString())
        'Read Inspiratory Gas Setting Inspiratory Viscosity 
        IAdvanceViewObject.InspiratoryViscosityTextBox = IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.SetValue.ToString()
        'Gas Settings- Inspiratory Viscosity Label
        IAdvanceViewObject.InspiratoryViscosityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryViscosity.DisplayName.ToString())
        'Read Inspiratory Gas Setting Inspiratory Molecular Weight 
        IAdvanceViewObject.InspiratoryMolecularWeightTextBox = IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.SetValue
        'Gas Settings- Inspiratory Molecular Weight Label
        IAdvanceViewObject.InspiratoryMolecularLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryMolecularWeight.DisplayName.ToString())
        'Read Inspiratory Gas Setting Inspiratory Relativehumidity 
        IAdvanceViewObject.InspiratoryRelativeHumidityNumericUpDown = IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue
        'Gas Settings- Inspiratory Relative Humidity Label
        IAdvanceViewObject.InspiratoryRelativeHumidityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.DisplayName.ToString())
        'Read Expiratory Gas Setting Expiratory Temperature 
        IAdvanceViewObject.ExpiratoryTemperatureNumericUpDown = IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.SetValue
        'Gas Settings- Expiratory Temperature Label
        IAdvanceViewObject.ExpiratoryTemperatureLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.DisplayName.ToString())
        'Read Expiratory Gas Setting Expiratory Viscosity 
        IAdvanceViewObject.ExpiratoryViscosityTextBox = IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.SetValue
        'Gas Settings- Expiratory Viscosity Label
        IAdvanceViewObject.ExpiratoryViscosityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryViscosity.DisplayName.ToString())
        'Read Expiratory Gas Setting Expiratory Molecular Weight 
        IAdvanceViewObject.ExpiratoryMolecularWeightTextBox = IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.SetValue
        'Gas Settings- Expiratory Molecular Weight Label
        IAdvanceViewObject.ExpiratoryMolecularWeightLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryMolecularWeight.DisplayName.ToString())
        'Read Expiratory Gas Setting Expiratory Relativehumidity 
        IAdvanceViewObject.ExpiratoryRelativeHumidityNumericUpDown = IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue
        'Gas Settings- Expiratory Relative Humidity Label
        IAdvanceViewObject.ExpiratoryRelativeHumidityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.DisplayName.ToString())

        ' GasCalculator is the only part of the preference checked for Nothing here, so the button
        ' caption still gets set when it is absent.
        If (IPreferenceEntityObject.GasCalculator Is Nothing) Then
            ' Falls back to a fixed key-and-text string, so the button still gets a translated
            ' caption.
            IAdvanceViewObject.GasCalculatorButtonText = commonClassObject.LanguageSet.Translate("VTPlus", "20192 :: Gas Calculator")
        Else
            ' Uses the preference's own display name for the button when one is present.
            IAdvanceViewObject.GasCalculatorButtonText = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasCalculator.DisplayName.ToString())
        End If
        'Gas Settings- Inspiratory Gas Setting
        IAdvanceViewObject.InspiratoryGasSettingsName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.DisplayName.ToString())
        'Gas Settings- Expiratory Gas Setting
        IAdvanceViewObject.ExpiratoryGasSettingsName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.DisplayName.ToString())

    End Sub

#End Region
End Class

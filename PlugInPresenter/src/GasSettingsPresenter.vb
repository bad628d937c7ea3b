Imports Common
Imports PlugInBO
Imports PlugInDTO
Imports System.Globalization
Imports System.ComponentModel

''' <summary>
''' Presenter for the gas settings page. It copies stored values and translated labels from a
''' preference object onto an IGasSettings view.
''' </summary>
Public Class GasSettingsPresenter

#Region "Variable Declaration Section"

    ''' <summary>
    ''' The view passed to the constructor. Every value LoadControls produces is written through it.
    ''' </summary>
    Private IGasSettingsObject As IGasSettings

    'Object of the Class PlugInConstants 
    Private commonClassObject As PlugInConstants

    ''' <summary>
    ''' Stays Nothing until LoadControls runs, then holds the last preference object passed in.
    ''' </summary>
    Private IPreferenceEntityObject As IPreference


#End Region

#Region "Method:New()"
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' initialises the component
    ''' </summary>
    ''' <param name="objView">A IGasSettings instance to interact with UI</param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub New(ByVal objView As IGasSettings)
        ' Every failure is logged and rethrown, so a caller never gets a half-built presenter. The
        ' Catch blocks run from specific to general because the first matching one wins; with
        ' System.Exception first, the other two would never run.
        Try

            'Intialising the References
            IGasSettingsObject = objView
            'Intialising the PlugInConstant Class Object 
            commonClassObject = New PlugInConstants


        Catch objGasFlowAnalyzerException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception when creating new instance of the class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objGasFlowAnalyzerException.StackTrace, EnumMessageType.Err)
            ' A bare Throw rethrows the caught exception with its original stack trace.
            Throw
        Catch objCOMException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception when creating new instance of the class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objCOMException.StackTrace, EnumMessageType.Err)
            Throw        'General Exception 
        Catch objException As System.Exception
            LogClass.LogMessages(Me, "Exception when creating new instance of the class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objException.StackTrace, EnumMessageType.Err)
            Throw
        End Try
    End Sub
#End Region

#Region "LoadControl()"


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' This method Load data from Preference File and S/w uses this data to populate in Gas Settings Page
    ''' </summary>
    ''' <param name="objPreference">Preference entity object after desrialization</param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub LoadControls(ByVal objPreference As IPreference)

        ' objPreference and every nested settings object read below must be non-null. Nothing here
        ' catches, so an exception reaches the caller and view fields already set keep their new
        ' values. Inspiratory and expiratory values come from AdvanceGasSettingsField, the VT305
        ' humidity from GasSettingsField, and all labels use the same "VTPlus" key.
        IPreferenceEntityObject = objPreference

        'Load numeric field from Preference file
        IGasSettingsObject.InspiratoryTemperatureNumericUpDown = IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.SetValue

        'Load the Label
        IGasSettingsObject.InspiratoryTemperatureLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryTemperature.DisplayName.ToString())

        'Load numeric field from Preference file
        IGasSettingsObject.InspiratoryRelativeHumidityNumericUpDown = IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.SetValue

        'Load the Label
        IGasSettingsObject.InspiratoryRelativeHumidityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.InspiratoryRelativeHumidity.DisplayName.ToString())

        'Load numeric field from Preference file
        IGasSettingsObject.ExpiratoryTemperatureNumericUpDown = IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.SetValue

        'Load the Label
        IGasSettingsObject.ExpiratoryTemperatureLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryTemperature.DisplayName.ToString())

        'Load numeric field from Preference file
        IGasSettingsObject.ExpiratoryRelativeHumidityNumericUpDown = IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.SetValue

        'Load the Label
        IGasSettingsObject.ExpiratoryRelativeHumidityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.ExpiratoryRelativeHumidity.DisplayName.ToString())


        'Load the Label
        IGasSettingsObject.InspiratoryGasSettingsName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.InspiratoryGasSettings.DisplayName.ToString())

        'Load the Label
        IGasSettingsObject.ExpiratoryGasSettingsName = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.AdvanceGasSettingsField.ExpiratoryGasSettings.DisplayName.ToString())


        'Load numeric field from Preference file
        IGasSettingsObject.VT305RelativeHumidityNumericUpDown = IPreferenceEntityObject.GasSettingsField.VT305.RelativeHumidity.SetValue

        'Load the Label
        IGasSettingsObject.VT305RelativeHumidityLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VT305.RelativeHumidity.DisplayName.ToString())

    End Sub

#End Region




End Class

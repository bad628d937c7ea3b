' Fills a gas type view from a deserialized preference object. The constructor keeps the view and
' creates a PlugInConstants instance whose LanguageSet translates display names under the "VTPlus"
' key. LoadControls must be called after construction. It walks the VTPlusMobile gas type list,
' passes each entry to the view, then sets the selected index and the translated label.
Imports Common
Imports PlugInBO
Imports PlugInDTO
Imports System.Globalization
Imports System.ComponentModel

''' -----------------------------------------------------------------------------
''' Project	 : PlugInPresenter
''' Class	 : PlugInPresenter.GasTypePresenter
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' Class to load Gastype Values 
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class GasTypePresenter

#Region "Variable Declaration Section"

    Private IGasTypeViewObject As IGasTypeView
    Private IVT305GasTypeViewObject As IVT305GasType

    'Object of the Class PlugInConstants 
    Private commonClassObject As PlugInConstants

    ''' <summary>
    ''' Holds the preference passed to the latest LoadControls call; each call replaces it.
    ''' </summary>
    Private IPreferenceEntityObject As IPreference

#End Region

#Region "Method:New()"
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' initialises the component
    ''' </summary>
    ''' <param name="objView">A IGasTypeView instance to interact with UI</param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub New(ByVal objView As IGasTypeView)
        ' Catches run from the specific types down to System.Exception. Each logs a timestamped
        ' stack trace and rethrows, so the caller still gets the original exception.
        Try

            'Intialising the References
            IGasTypeViewObject = objView
            'Intialising the PlugInConstant Class Object 
            commonClassObject = New PlugInConstants


        Catch objGasFlowAnalyzerException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception when creating new instance of the class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & objGasFlowAnalyzerException.StackTrace, EnumMessageType.Err)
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

#Region "Load Control"

    Public Sub LoadControls(ByVal objPreference As IPreference)
        IPreferenceEntityObject = objPreference

        ' Starts at 0, so if no ID matches SetValue, or the list is empty, index 0 is still sent
        ' to the view.
        Dim locVtPlusMobileGasTypeSelectedIndex As Integer

        For intGasTypeListValue As Integer = 0 To IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasType.ListValue.Length - 1

            ' Matching compares SetValue with each ListValueID. If several entries match, the last
            ' match wins. Example: IDs A, B, C with SetValue B gives index 1.
            If IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasType.SetValue = IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasType.ListValue(intGasTypeListValue).ListValueID Then
                locVtPlusMobileGasTypeSelectedIndex = intGasTypeListValue
            End If

            ' The view setter gets one pair per entry, in list order: the ID as key and the
            ' translated name as value. The selected index refers to this same order.
            IGasTypeViewObject.VTPlusMobileGasTypeCombo = New KeyValuePair(Of String, String)(IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasType.ListValue(intGasTypeListValue).ListValueID, commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasType.ListValue(intGasTypeListValue).DisplayName))

        Next

        'Set the selected gas type
        IGasTypeViewObject.VTPlusMobileGasTypeSelectedIndex = locVtPlusMobileGasTypeSelectedIndex

        ' Load the Label
        IGasTypeViewObject.GasTypeLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasType.DisplayName.ToString())


    End Sub
#End Region

End Class

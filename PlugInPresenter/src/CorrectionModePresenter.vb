' Fills the correction mode view with the VTPlusMobile gas correction mode choices from a
' preference object. The constructor keeps the view and creates the PlugInConstants used for
' translation. LoadControls hands each list entry to the view as an id and a translated name,
' selects the entry matching the stored set value, and sets the translated label.
Imports System
Imports System.Globalization
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports PlugInDTO
Imports Common

Public Class CorrectionModePresenter
#Region "Data Member"
    Private ICorrectionModeViewObject As ICorrectionModeView
    Private commonClassObject As PlugInConstants
    Private IPreferenceEntityObject As IPreference
#End Region
#Region "Constructor"

    Public Sub New(ByVal objView As ICorrectionModeView)
        Try
            ICorrectionModeViewObject = objView
            commonClassObject = New PlugInConstants()
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception when creating new instance of the class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch comEx As COMException
            LogClass.LogMessages(Me, "Exception when creating new instance of the class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch notExpectedException As Exception
            LogClass.LogMessages(Me, "Exception when creating new instance of the class." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & notExpectedException.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
#End Region
#Region "public Methods"

    Public Sub LoadControls(ByVal objPreference As IPreference)
        IPreferenceEntityObject = objPreference
        ' Stays 0 when no ListValueID equals SetValue, including when the list is empty, so the
        ' first position is then selected.
        Dim SelectedItem As Integer
        ' Each pass compares one entry and passes it to the view, and when several IDs match, the
        ' last matching index wins. Example: IDs 1, 2, 3 with SetValue 2 give SelectedItem 1.
        For index As Integer = 0 To IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue.Length - 1
            'Gas Settings- Correction Mode VTPlus Mobile Correction Mode
            If IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue = IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(index).ListValueID Then
                SelectedItem = index
            End If
            ' The key is the entry's ListValueID converted with CInt and the value is its
            ' translated display name, so the view receives the entries in list order.
            ICorrectionModeViewObject.VTPlusMobileCorrectionModeCombo = New KeyValuePair(Of Integer, String)(CInt(IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(index).ListValueID), commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.ListValue(index).DisplayName))

        Next index
        ' Set after the loop so the index refers to entries already given to the view.
        ICorrectionModeViewObject.VTPlusMobileCorrectionModeSelectedIndex = SelectedItem
        'Gas Settings- Correction Mode Label
        ICorrectionModeViewObject.CorrectionModeLabel = commonClassObject.LanguageSet.Translate("VTPlus", IPreferenceEntityObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.DisplayName.ToString())
    End Sub

#End Region
End Class

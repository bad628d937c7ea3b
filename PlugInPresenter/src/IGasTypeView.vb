Imports System.Collections.Generic

''' <summary>
''' Sub-view for the VTPlus/VTMobile gas type, held by IPreferenceView.GasTypeView. PreferenceView
''' is typed Object, so the link back to the parent view must be cast before use. The gas type combo
''' uses String keys, unlike the Integer keys of the unit combos.
''' </summary>
Public Interface IGasTypeView


    ''' <summary>
    ''' Get/Set the preference object
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property PreferenceObject() As PlugInDTO.IPreference

    ''' <summary>
    ''' Get/ set preference view
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property PreferenceView() As Object

    ''' <summary>
    ''' Get/set intialize 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Initialize() As Boolean


    ''' <summary>
    ''' set gas type label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property GasTypeLabel() As String


    ''' <summary>
    ''' set vt plus mobile gas type combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VTPlusMobileGasTypeCombo() As KeyValuePair(Of String, String)

    ''' <summary>
    ''' Get vt plus mobile gas type selected index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VTPlusMobileGasTypeSelectedIndex() As Integer

End Interface

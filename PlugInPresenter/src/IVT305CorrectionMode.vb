Imports System.Collections.Generic

''' <summary>
''' Sub-view for the VT305 correction mode. Unlike the gas type views, its combo uses Integer keys,
''' and it has no label property because the caption is set through
''' IPreferenceView.VT305GasCorrectionText. PreferenceView is typed Object and must be cast.
''' </summary>
Public Interface IVT305CorrectionMode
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
    ''' Set vt305 correction mode combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VT305CorrectionModeCombo() As KeyValuePair(Of Integer, String)


    ''' <summary>
    ''' Get the vt305 correction mode combo index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VT305CorrectionModeSelectedIndex() As Integer
End Interface

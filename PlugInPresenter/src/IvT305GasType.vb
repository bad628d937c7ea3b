Imports System.Collections.Generic

''' <summary>
''' Sub-view for the VT305 gas type, separate from the VTPlus/VTMobile gas type so each device keeps
''' its own choice. PreferenceView is typed Object and must be cast before use. Initialize is a flag
''' shared by presenter and view, and its meaning is set by the implementing form.
''' </summary>
Public Interface IVT305GasType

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
    ''' set vt305 gas type label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property VT305GasTypeLabel() As String

    ''' <summary>
    ''' set gas type combo
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Property VT305GasTypeCombo() As KeyValuePair(Of String, String)

    ''' <summary>
    ''' get the selected index of vt305 gas type
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property VT305GasTypeSelectedIndex() As Integer
End Interface

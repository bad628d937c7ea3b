''' <summary>
''' Contract for a correction-mode picker: the presenter writes its caption, passes entries as
''' Integer/String pairs and sets the selected position.
''' </summary>
Public Interface ICorrectionModeView
    Property PreferenceObject() As PlugInDTO.IPreference
    Property PreferenceView() As Object

    Property Initialize() As Boolean

    WriteOnly Property CorrectionModeLabel() As String
    Property VTPlusMobileCorrectionModeCombo() As KeyValuePair(Of Integer, String)
    Property VTPlusMobileCorrectionModeSelectedIndex() As Integer

End Interface

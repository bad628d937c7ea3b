Imports Common
Imports PlugInBO
Imports PlugInDTO


''' -----------------------------------------------------------------------------
''' <summary>
''' MinMaxAveragePresenter
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class MinMaxAveragePresenter

End Class

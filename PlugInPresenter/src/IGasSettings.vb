''' <summary>
''' Defines what a gas settings view exposes, pairing write-only label and name texts with readable
''' and writable numbers for inspiratory and expiratory temperature, inspiratory and expiratory
''' relative humidity, and a separate VT305 relative humidity. Labels only take text in, while the
''' numeric properties also hand values back. The view also carries a preference object, an untyped
''' preference view and an Initialize flag as read/write state.
''' </summary>
Public Interface IGasSettings
    WriteOnly Property InspiratoryGasSettingsName() As String

    WriteOnly Property ExpiratoryGasSettingsName() As String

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

    WriteOnly Property InspiratoryTemperatureLabel() As String

    Property InspiratoryTemperatureNumericUpDown() As Double

    WriteOnly Property ExpiratoryTemperatureLabel() As String

    Property ExpiratoryTemperatureNumericUpDown() As Double

    WriteOnly Property ExpiratoryRelativeHumidityLabel() As String

    Property ExpiratoryRelativeHumidityNumericUpDown() As Double

    WriteOnly Property VT305RelativeHumidityLabel() As String

    Property VT305RelativeHumidityNumericUpDown() As Double

    WriteOnly Property InspiratoryRelativeHumidityLabel() As String

    Property InspiratoryRelativeHumidityNumericUpDown() As Double


End Interface

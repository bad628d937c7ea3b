''' <summary>
''' Lets a presenter drive a form of advanced gas settings with an inspiratory side and an
''' expiratory side. Write-only properties push caption text to the form. Read-write properties
''' carry the values: Double for up-down controls and String for text boxes, so whoever reads the
''' text-box strings must convert them. SaveValue and Changefont are calls the presenter can make on
''' the form.
''' </summary>
Public Interface IAdvancedView

    WriteOnly Property InspiratoryGasSettingsName() As String
    WriteOnly Property ExpiratoryGasSettingsName() As String

    Property PreferenceObject() As PlugInDTO.IPreference
    Property PreferenceView() As Object
    Property Initialize() As Boolean
    WriteOnly Property InspiratoryTemperatureLabel() As String
    Property InspiratoryTemperatureNumericUpDown() As Double
    WriteOnly Property InspiratoryViscosityLabel() As String
    Property InspiratoryViscosityTextBox() As String
    WriteOnly Property InspiratoryMolecularLabel() As String
    Property InspiratoryMolecularWeightTextBox() As String
    WriteOnly Property InspiratoryRelativeHumidityLabel() As String
    Property InspiratoryRelativeHumidityNumericUpDown() As Double

    WriteOnly Property ExpiratoryTemperatureLabel() As String
    Property ExpiratoryTemperatureNumericUpDown() As Double
    WriteOnly Property ExpiratoryViscosityLabel() As String
    Property ExpiratoryViscosityTextBox() As String
    WriteOnly Property ExpiratoryMolecularWeightLabel() As String
    Property ExpiratoryMolecularWeightTextBox() As String
    WriteOnly Property ExpiratoryRelativeHumidityLabel() As String
    Property ExpiratoryRelativeHumidityNumericUpDown() As Double
    WriteOnly Property GasCalculatorButtonText() As String

    Sub SaveValue()
    Sub Changefont()
End Interface

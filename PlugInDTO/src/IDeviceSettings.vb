''' <summary>
''' Contract through which callers reach a device's configuration: serial-port settings, the
''' vTPlusVersion and vTMobile blocks, start, end and ping commands, version, serial-number and
''' status strings, and one property per set-command. Every command and string has its own class, so
''' an implementer must supply instances of those exact types rather than one shared command object.
''' </summary>
Public Interface IDeviceSettings

    Property SerialPortSettings() As DeviceSettingsSerialPortSettings
    Property vTPlusVersion() As DeviceSettingsvTPlusVersion
    Property vTMobile() As DeviceSettingsvTMobile

    Property StartCommand() As DeviceSettingsStartCommand
    Property EndCommand() As DeviceSettingsEndCommand
    Property PingCommand() As DeviceSettingsPingCommand

    Property versionString() As DeviceSettingsVersionString
    Property SerialNumberString() As DeviceSettingsSerialNumberString
    Property SetStatusString() As DeviceSettingsSetStatusString
    Property SetFlowRangeCmd() As DeviceSettingsSetFlowRangeCmd
    Property SetSerailModeCmd() As DeviceSettingsSetSerailModeCmd
    Property SetGasTemperatureCmd() As DeviceSettingsSetGasTemperatureCmd
    Property SetViscosityCmd() As DeviceSettingsSetViscosityCmd
    Property SetMolecularWeightCmd() As DeviceSettingsSetMolecularWeightCmd
    Property setRelativeHumidityCmd() As DeviceSettingsSetRelativeHumidityCmd
    Property SetCorrectionModeCmd() As DeviceSettingsSetCorrectionModeCmd
    Property SetBreathDetectModeCmd() As DeviceSettingsSetBreathDetectModeCmd
    Property SetBreathDetectTHCmd() As DeviceSettingsSetBreathDetectTHCmd
    Property SetGasTypeCmd() As DeviceSettingsSetGasTypeCmd
    Property SetZeroModeCmd() As DeviceSettingsSetZeroModeCmd


End Interface

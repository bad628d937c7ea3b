Public Interface IDeviceSettings
    Property SerialPortSettings() As DeviceSettingsSerialPortSettings

    Property StartCommand() As DeviceSettingsStartCommand

    Property EndCommand() As DeviceSettingsEndCommand

    Property PingCommand() As DeviceSettingsPingCommand

    Property VTMobileFileCommands() As DeviceSettingsVTMobileFileCommands

    Property SetStatusString() As DeviceSettingsSetStatusString

End Interface

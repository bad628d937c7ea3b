' Serves as the host's setup object for the plug-in: it supplies a preferences dialog, reports
' that a dialog exists and reads the test template path from the registry. Initialize calls
' RegLoad on the local-machine hive, which sets FileName. CreateDialog builds the PreferenceView
' once and shares PreferenceData with it, while RegSave hands saving to a new PreferenceView. Each
' method logs the stack trace with the current time and rethrows.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports Common
Imports AnsurTypeLib

Imports PlugInView
Imports PlugInDTO


Public Class SetupPresenter
    Inherits AnsurWrapper.Setup


#Region "Members"
    Private _strFileName As String
    Private preferenceObject As PreferenceView
    Private VTViewObject As PreferenceView
    Private preference As IPreference

#End Region

#Region "Properties"

    ''' <summary>
    ''' PreferenceData is passed into the dialog when it is first built and is then replaced by the
    ''' dialog's own PreferenceValue.
    ''' </summary>
    Public Property PreferenceData() As PlugInDTO.Preference
        Get
            Return preference

        End Get
        Set(ByVal Value As PlugInDTO.Preference)
            preference = Value
        End Set
    End Property
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' The view is built once, and later calls return it without passing PreferenceData again. It
    ''' is its own CustomControl and is initialised with this presenter before its value is read
    ''' back into PreferenceData.
    ''' </summary>
    Public Overrides Function CreateDialog() As AnsurTypeLib.IDialog
        Try
            If (preferenceObject Is Nothing) Then
                preferenceObject = New PreferenceView()
                If Not preferenceObject Is Nothing Then

                    preferenceObject.CustomControl = preferenceObject
                    If Not PreferenceData Is Nothing Then
                        preferenceObject.PreferenceValue = PreferenceData
                    End If
                    preferenceObject.Initialize(Me)
                Else
                    preferenceObject.CustomControl = Nothing
                End If
                PreferenceData = preferenceObject.PreferenceValue

            End If
            Return preferenceObject
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while loading Form Dialog Wrapper." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while loading Form Dialog Wrapper." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while loading Form Dialog Wrapper." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Function

    Public Overrides Function get_Settings() As String
            Return ""
    End Function
    Public Overrides Sub set_Settings(ByRef commentString As String)

    End Sub

    ''' <summary>
    ''' Returning True tells the host that a dialog is available through CreateDialog.
    ''' </summary>
    Public Overrides ReadOnly Property HasDialog() As Boolean
        Get
            Return True
        End Get
    End Property


    ''' <summary>
    ''' The hKey and sRegKey arguments are not used here. Saving goes through SetViewControls on a
    ''' new PreferenceView, which is disposed in Finally whether or not that call fails.
    ''' </summary>
    Public Overrides Sub RegSave(ByVal hKey As Integer, ByRef sRegKey As String)
        Try
            VTViewObject = New PlugInView.PreferenceView()
            VTViewObject.SetViewControls()
        Catch ex As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while saving the values in Registry/ VTPlusMaster.xml." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while saving the values in Registry/ VTPlusMaster.xml." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while saving the values in Registry/ VTPlusMaster.xml." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Finally
            VTViewObject.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' FileName is the test template beside the configuration named by the key's Configuration
    ''' value: the value is kept up to its last backslash and the template's file name follows.
    ''' </summary>
    Public Overrides Sub RegLoad(ByVal hKey As Integer, ByRef sRegKey As String)
        Try
            Dim registryKey As DVUtils.CRegistryKey = New DVUtils.CRegistryKey
            registryKey.OpenKey(hKey, sRegKey)
            ' Registry items are indexed from 1 to ItemCount, and only the first item named
            ' Configuration is used. If none exists, FileName is left unchanged.
            For index As Integer = 1 To registryKey.ItemCount
                If registryKey.ItemName(index) = "Configuration" Then
                    Dim configuration As String = CStr(registryKey.Item("Configuration"))
                    ' For example, C:\Data\Setup\x.cfg gives C:\Data\Setup\ followed by
                    ' ConfigFileName. With no backslash, LastIndexOf returns -1, so the prefix is
                    ' empty and FileName is the bare file name.
                    FileName = configuration.Substring(0, configuration.LastIndexOf("\") + 1) & PlugInConstants.ConfigFileName
                    Exit For
                End If
            Next
        Catch ex As Exception
            ' Here one handler logs every failure with the RegLoad error text and rethrows it.
            Common.LogClass.LogMessages(Me, PlugInConstants.RegLoadError + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Public Property FileName() As String
        Get
            Return _strFileName
        End Get
        Set(ByVal Value As String)
            _strFileName = Value
        End Set
    End Property


    ''' <summary>
    ''' Loads the template path from a fixed subkey under the local-machine hive, so FileName is set
    ''' only after this call.
    ''' </summary>
    Public Sub Initialize()
        Try
            RegLoad(CInt(Microsoft.Win32.RegistryHive.LocalMachine), "Software\Fluke\ansur\VTPlus")

        Catch ex As Common.GasFlowAnalyzerException

            Common.LogClass.LogMessages(Me, "Exception while initialising the controls." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As COMException
            Common.LogClass.LogMessages(Me, "Exception while initialising the controls." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while initialising the controls." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region


End Class

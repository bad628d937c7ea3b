Imports PlugInDTO
Imports ansurCore
Imports System.Collections.ObjectModel
Imports AnsurTypeLib
Imports Common
Imports System.Runtime.InteropServices

''' <summary>
''' Facade over the licence, custom-setup and preference data objects. Each public member forwards
''' to one of them and, on failure, logs the stack trace before passing the exception on.
''' </summary>
Public Class DataService

    Private licenceCheckObject As LicenseCheckData
    Private customSetupObject As CustomSetupData
    Private preferenceDataObject As PreferenceData

    ''' <summary>
    ''' Gets the test count for the whole essentials Plug In.
    ''' </summary>
    Public ReadOnly Property GetTestCount() As Integer
        Get
            ' Read from the licence data object on every access; nothing is cached here.
            Return Me.licenceCheckObject.TestCount
        End Get
    End Property

    ''' <summary>
    ''' Returns the reference data transfer object for the Leak Test parameter's vlaidations.
    ''' </summary>
    ''' <remarks>Set property is used to get the reference object of the Leak Test(Data Transfer Object).</remarks>
    Public Property LeakTestObject() As ILeakTest
        Get
            ' The setup properties hold no state of their own. Get and set go straight to the
            ' custom-setup data object, the same object SaveSettings and LoadSettings call into.
            Return Me.customSetupObject.LeakTestObject
        End Get
        Set(ByVal value As ILeakTest)
            Me.customSetupObject.LeakTestObject = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the reference data transfer object for the FullBreath parameter's vlaidations.
    ''' </summary>
    ''' <remarks>Set property is used to get the reference object of the FullBreath(Data Transfer Object).</remarks>
    Public Property FullBreathObject() As IFullBreathParameterTest
        Get
            Return Me.customSetupObject.FullBreathObject
        End Get
        Set(ByVal value As IFullBreathParameterTest)
            Me.customSetupObject.FullBreathObject = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the reference data transfer object for the ContinuousFlow parameter's vlaidations.
    ''' </summary>
    ''' <remarks>Set property is used to get the reference object of the ContinuousFlow(Data Transfer Object).</remarks>
    Public Property ContinuousFlowObject() As IContinuousFlowTest
        Get
            Return Me.customSetupObject.ContinuousFlowObject
        End Get
        Set(ByVal value As IContinuousFlowTest)
            Me.customSetupObject.ContinuousFlowObject = value
        End Set
    End Property

    ''' <summary>
    ''' Stored on the custom-setup object, not on the preference data object. The Set...ControlToXML
    ''' methods take their entities as parameters rather than reading this property.
    ''' </summary>
    Public Property PreferenceObject() As IPreference
        Get
            Return Me.customSetupObject.PreferenceObject
        End Get
        Set(ByVal value As IPreference)
            Me.customSetupObject.PreferenceObject = value
        End Set
    End Property
#Region "License Check"

    ''' <summary>
    ''' Writes error messages to the log file.
    ''' </summary>
    ''' <param name="text">Text to be added to the log file.</param>
    ''' <param name="exception">Error log to be added to the log file.</param>
    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messageType As Common.EnumMessageType = Common.EnumMessageType.Error)
        ' Callers in this class pass only the exception's StackTrace, so the exception's message
        ' and type are not part of the log entry. The default message type is Error.
        Try
            Dim errorMessage As New System.Text.StringBuilder
            ' Text and trace are joined with no separator, so each caller's text ends with its own
            ' full stop to keep the entry readable.
            errorMessage.Append(text)
            errorMessage.Append(exception)
            Common.LogClass.LogMessages(Me, errorMessage.ToString(), messageType)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Validates the license key.
    ''' </summary>
    ''' <exception cref="COMException">Any exception raised by the called method.</exception>
    ''' <exception cref="GasFlowAnalyzerException">Any exception raised by the called method. All others.</exception>
    Public Function ValidateLicense() As EAnsurLicenseStatus
        ' Catch order matters. VB runs the first clause that matches, so the specific types must
        ' stay ahead of Exception. A bare Throw rethrows the same exception with its original
        ' stack trace, so callers still see where it came from in the data object.
        Try
            Return Me.licenceCheckObject.ValidateLicense()
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception when validating the license key.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception when validating the license key.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when validating the license key.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Reads the test element from the Configuration file.
    ''' </summary>
    ''' <exception cref="COMException">Any exception raised by the called method.</exception>
    ''' <exception cref="GasFlowAnalyzerException">Any exception raised by the called method. All others.</exception>
    Public Function ReadConfigFile(ByVal testElementCollection As Collection(Of ITestElement)) As CTestContainer
        Try
            ' The collection is passed on unchanged, and the container comes from the licence data
            ' object.
            Return Me.licenceCheckObject.ReadConfigFile(testElementCollection)
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception when reading the MPC File.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception when reading the MPC File.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when reading the MPC File.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Loads the XML file.
    ''' </summary>
    ''' <exception cref="COMException">Any exception raised by the called method.</exception>
    ''' <exception cref="GasFlowAnalyzerException">Throws GasFlowAnalyzerException, raised by the called method. All others.</exception>
    Public Sub LoadXml(ByVal fileName As String)
        Try
            ' The file name is forwarded without checks. An empty or missing path surfaces as
            ' whatever exception the licence data object raises, which is logged and rethrown.
            Me.licenceCheckObject.LoadXml(fileName)
        Catch gasFlowAnaylzerException As GasFlowAnalyzerException
            LogError("Exception when loading XML file.", gasFlowAnaylzerException.StackTrace)
            Throw
        Catch comException As COMException
            LogError("Exception when loading XML file.", comException.StackTrace)
            Throw
        Catch generalException As Exception
            LogError("Exception when loading XML file.", generalException.StackTrace)
            Throw
        End Try
    End Sub

#End Region

#Region "Main Setup"
    Public Function LoadCustomControl(ByVal testId As Long) As Object
        Try
            ' testId is passed straight through. The returned value is typed Object, so callers
            ' must cast it to the control type the custom-setup object produces.
            Return Me.customSetupObject.LoadControlValues(testId)
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception when loading the control.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception when loading the control.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the control.", exp.StackTrace)
            Throw
        End Try
    End Function
#End Region

#Region "Preference"
    ''' <summary>
    ''' Loads all the preference control
    ''' </summary>
    ''' <remarks>
    ''' Preference entity used here to populate the value to the objects.
    ''' </remarks>
    ''' <exception cref="COMException">Any exception raised by the called method.</exception>
    ''' <exception cref="GasFlowAnalyzerException">Any exception raised by the called method. All others.</exception>
    Public Function LoadPreference() As Object
        Try
            ' LoadPreference, LoadRequiredPreference and LoadGasCalculator all log the same
            ' "loading the control" text, so the log entry alone does not show which of them
            ' failed.
            Return Me.preferenceDataObject.LoadPreference()
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception when loading the control.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception when loading the control.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the control.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as LoadPreference, forwarding to the preference data object's
    ''' LoadRequiredPreference.
    ''' </summary>
    Public Function LoadRequiredPreference() As Object
        Try
            Return Me.preferenceDataObject.LoadRequiredPreference()
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception when loading the control.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception when loading the control.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the control.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Loads the Gas calculator preference control
    ''' </summary>
    ''' <remarks>
    ''' Preference entity used here to populate the value to the objects.
    ''' </remarks>
    ''' <exception cref="COMException">Any exception raised by the called method.</exception>
    ''' <exception cref="GasFlowAnalyzerException">Any exception raised by the called method. All others.</exception>
    Public Function LoadGasCalculator() As Object
        Try
            Return Me.preferenceDataObject.LoadGasCalculator()
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception when loading the control.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception when loading the control.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when loading the control.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Loads Test Guide.
    ''' </summary>
    ''' <exception cref="COMException">Any exception raised by the called method.</exception>
    ''' <exception cref="GasFlowAnalyzerException">Any exception raised by the called method. All others.</exception>
    Public Function LoadTestGuide() As Object
        Try
            Return Me.preferenceDataObject.LoadTestGuide()
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Error while loading the Test Guide controls.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Error while loading the Test Guide controls.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Error while loading the Test Guide controls.", exp.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Sets the Gas Setting control values to the XML
    ''' </summary>
    ''' <remarks>Preference entity used here to populate the value to the objects.</remarks>
    ''' <exception cref="COMException">Any exception raised by the called method.</exception>
    ''' <exception cref="GasFlowAnalyzerException">Any exception raised by the called method. All others.</exception>
    Public Sub SetGasSettingControlToXML(ByVal strNodeName As String, ByVal _IPreferenceEntity As PlugInDTO.GasSettings)
        Try
            Me.preferenceDataObject.SetGasSettingControlToXML(strNodeName, _IPreferenceEntity)
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception while setting the values to the controls/ XML.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception while setting the values to the controls/ XML.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception while setting the values to the controls/ XML.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Sets the Gas Calculator control values to the XML
    ''' </summary>
    ''' <remarks>Preference entity used here to populate the value to the objects.</remarks>
    ''' <exception cref="COMException">Any exception raised by the called method.</exception>
    ''' <exception cref="GasFlowAnalyzerException">Any exception raised by the called method. All others.</exception>
    Public Sub SetGasCalculatorControlToXML(ByVal nodeName As String, ByVal preferenceEntity As PlugInDTO.GasCalculator)
        Try
            Me.preferenceDataObject.SetGasCalculatorControlToXML(nodeName, preferenceEntity)
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception while setting the values to the controls/ XML.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception while setting the values to the controls/ XML.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception while setting the values to the controls/ XML.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Sets the Ventillator Test Settings control values to the XML
    ''' </summary>
    ''' <remarks>Preference entity used here to populate the value to the objects.</remarks>
    ''' <exception cref="COMException">Any exception raised by the called method.</exception>
    ''' <exception cref="GasFlowAnalyzerException">Any exception raised by the called method. All others.</exception>
    Public Sub SetVentillatorSettingControlToXML(ByVal nodeName As String, ByVal preferenceEntity As PlugInDTO.VentilatorTestSettings)
        Try
            Me.preferenceDataObject.SetVentillatorSettingControlToXML(nodeName, preferenceEntity)
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception while setting the values to the controls/ XML.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception while setting the values to the controls/ XML.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception while setting the values to the controls/ XML.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Sets the Unit Settings control values to the XML
    ''' </summary>
    ''' <remarks>Preference entity used here to populate the value to the objects.</remarks>
    ''' <exception cref="COMException">Any exception raised by the called method.</exception>
    ''' <exception cref="GasFlowAnalyzerException">Any exception raised by the called method. All others.</exception>
    Public Sub SetUnitSettingControlToXML(ByVal nodeName As String, ByVal preferenceEntity As PlugInDTO.UnitSettings)
        Try
            Me.preferenceDataObject.SetUnitSettingControlToXML(nodeName, preferenceEntity)
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception while setting the values to the controls/ XML.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception while setting the values to the controls/ XML.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception while setting the values to the controls/ XML.", exp.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Sets the Advance Control control values to the XML
    ''' </summary>
    ''' <remarks>Preference entity used here to populate the value to the objects.</remarks>
    ''' <exception cref="COMException">Any exception raised by the called method.</exception>
    ''' <exception cref="GasFlowAnalyzerException">Any exception raised by the called method. All others.</exception>
    Public Sub SetAdvanceControlToXML(ByVal nodeName As String, ByVal preferenceEntity As PlugInDTO.AdvanceGasSettings)
        Try
            Me.preferenceDataObject.SetAdvanceControlToXML(nodeName, preferenceEntity)
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception while setting the values to the controls/ XML.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception while setting the values to the controls/ XML.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception while setting the values to the controls/ XML.", exp.StackTrace)
            Throw
        End Try
    End Sub

#End Region

#Region "Template Handling"
    ''' <summary>
    ''' Creates reference IXmlElement using the given reference xmlDocument.
    ''' </summary>
    ''' <returns>Reference IXmlElement.</returns>
    ''' <remarks>Gets values of each control and sends it for saving.</remarks>
    ''' <exception cref="COMException">Any exception raised by the called method.</exception>
    ''' <exception cref="GasFlowAnalyzerException">Any exception raised by the called method. All others.</exception>
    Public Function SaveSettings(ByVal xmlDocument As IXmlDocument) As IXmlElement
        Try
            Return Me.customSetupObject.SaveSettings(xmlDocument)
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception when saving the template.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Function

    '''' <summary>
    '''' Loads the data in the xmlElement into DTO.
    '''' </summary>
    '''' <param name="xmlElement">Reference xmlELement of type IXmlElement.</param>
    Public Sub LoadSettings(ByVal xmlElement As IXmlElement)
        Try
            ' Failures here are logged with the same text as SaveSettings, so the log entry alone
            ' does not tell a template load from a save.
            Me.customSetupObject.LoadSettings(xmlElement)
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception when saving the template.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception when saving the template.", exp.StackTrace)
            Throw
        End Try
    End Sub
#End Region


    Public Function CalculateGasCalculatorValues(ByVal beldGasValue As String, ByVal preferenceEntity As IPreference) As IPreference
        Try
            ' Both arguments are forwarded unchanged, and the result is whatever IPreference the
            ' preference data object returns.
            Return Me.preferenceDataObject.CalculateViscosityAndMolecularWeight(beldGasValue, preferenceEntity)
        Catch exGasFlowAnalyzer As GasFlowAnalyzerException
            LogError("Exception while calculatiing the values of Viscosity and MolecularWeight.", exGasFlowAnalyzer.StackTrace)
            Throw
        Catch exp As COMException
            LogError("Exception while calculatiing the values of Viscosity and MolecularWeight.", exp.StackTrace)
            Throw
        Catch exp As Exception
            LogError("Exception while calculatiing the values of Viscosity and MolecularWeight.", exp.StackTrace)
            Throw
        End Try
    End Function

#Region "Singleton Implementation"
    Private Shared instance As DataService

    'Instantiates an instance of the class and if already exists uses the same.
    Public Shared ReadOnly Property DataServiceObject() As DataService
        Get
            ' Created on first access and then reused. Every caller shares one set of data
            ' objects, so setup state written through one caller's properties is seen by all of
            ' them.
            If instance Is Nothing Then
                instance = New DataService()
            End If
            Return instance
        End Get
    End Property

    ''' <summary>
    ''' Protected, so outside code gets the instance through DataServiceObject; derived classes can
    ''' still construct their own. All three data objects are created here and never reassigned in
    ''' this class, so members dereference them without Nothing checks.
    ''' </summary>
    Protected Sub New()
        Me.licenceCheckObject = New LicenseCheckData
        Me.customSetupObject = New CustomSetupData
        Me.preferenceDataObject = New PreferenceData
    End Sub
#End Region

End Class

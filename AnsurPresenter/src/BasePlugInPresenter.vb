' Builds the host-facing state of the plug-in. The constructor picks up the shared data service
' and creates the constants object used for translation. Initialize must run next: it checks the
' license, sets up the setup presenter, loads the XML file that presenter names and creates one
' test element presenter per test before the data service fills the test container. Failures are
' logged through LogError and then rethrown, or, for COM errors during initialization, reported
' through the module-level GError instance.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports ansurCore
Imports AnsurTypeLib
Imports AnsurView
Imports PlugInPresenter
Imports PlugInBO
Imports Common

Module Upgradesupport

    ''' <summary>
    ''' Module-level GError that Initialize uses to raise errors to the host, reachable anywhere in
    ''' the assembly as s.
    ''' </summary>
    Friend s As New GError

End Module

''' <summary>
''' BasePlugInPresenter gets populated here by the entry point code of the plug-In
''' </summary>
Public Class BasePlugInPresenter

#Region "Variables"

    ''' <summary>
    ''' Bit flags exposed through PlugInTag; Initialize ORs LicenseGood into it in programming mode.
    ''' </summary>
    Private flag As Int64
    Private testContainerObject As CTestContainer
    Private setupPresenterObject As SetupPresenter
    Private dataServiceObject As DataService
    Private commonObject As PlugInConstants
    Private licenseStatusValue As EAnsurLicenseStatus

#End Region

#Region "Properties"

    ''' <remarks>It is used as a flag to enable / disable the Settings menu in the options menu.</remarks>
    Public Property PlugInTag() As Int64
        Get
            Return flag
        End Get
        Set(ByVal value As Int64)
            flag = value
        End Set
    End Property

    ''' <summary>
    ''' Public property for test container interface
    ''' </summary>
    Public Property TestContainer() As ITestContainer
        Get
            Return testContainerObject
        End Get
        Set(ByVal value As ITestContainer)
            ' CType to the concrete CTestContainer, so assigning any other ITestContainer
            ' implementation throws InvalidCastException.
            testContainerObject = CType(value, CTestContainer)
        End Set
    End Property

    ''' <summary>
    ''' Public property for Setup interface
    ''' </summary>
    Public Property SetupObject() As ISetup
        Get
            Return setupPresenterObject
        End Get
        Set(ByVal value As ISetup)
            ' Same narrowing as TestContainer: only a SetupPresenter can be assigned without an
            ' InvalidCastException.
            setupPresenterObject = CType(value, SetupPresenter)
        End Set
    End Property

    ''' <summary>
    ''' Return the name of the plugin
    ''' </summary>
    ''' <returns>string</returns>
    Public ReadOnly Property PlugInName() As String
        Get
            ' Depends on commonObject from the constructor; the key is passed as one literal to
            ' LanguageSet.Translate.
            Return (commonObject.LanguageSet.Translate("VTPlus", "20000::VT Gas Flow Analyzer"))
        End Get
    End Property

    ''' <summary>
    ''' Return the variable to store the status of the license.
    ''' </summary>
    Public Property LicenseStatus() As EAnsurLicenseStatus
        Get
            Return licenseStatusValue
        End Get
        Set(ByVal value As EAnsurLicenseStatus)
            licenseStatusValue = value
        End Set
    End Property
#End Region

#Region "Methods"

    Public Sub New()
        Try
            ' Both assignments must succeed for PlugInName and Translate to work later; any
            ' failure is logged and rethrown, so no half-built instance is returned.
            dataServiceObject = DataService.DataServiceObject
            commonObject = New PlugInConstants()
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when creating new instance of the class.", ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As COMException
            LogError("Exception when creating new instance of the class.", ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As Exception
            LogError("Exception when creating new instance of the class.", ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

    Public Sub Initialize()
        Try
            Dim testElementObjects As New System.Collections.ObjectModel.Collection(Of ITestElement)
            Dim testElementPresenters As New List(Of TestElementPresenter)
            Dim index As Integer = 0

            ' Get license status
            licenseStatusValue = dataServiceObject.ValidateLicense()
            ' On user cancel the method logs a warning, raises a custom error and returns early,
            ' leaving the setup presenter and test container unset.
            If licenseStatusValue = EAnsurLicenseStatus.LC_LIC_USER_CANCEL Then
                LogError("User cancelled the license, do not display the plug-In.", Nothing, EnumMessageType.WarningMessage)
                s.RaiseError("VTPlus", -2147179987, Nothing, __MIDL___MIDL_itf_Ansur_TypeLib_0118_0001.EnumCustom)
                Return
            ElseIf licenseStatusValue = EAnsurLicenseStatus.LC_LIC_SET_PROGRAMMING_MODE Then
                ' OR keeps any bits already in PlugInTag; license statuses other than the two
                ' checked leave the tag unchanged.
                PlugInTag = CType(PlugInTag Or PlugInPresenter.EnumPlugInFlag.LicenseGood, Int64)
            End If
            ' Create new instance of setupPresenterObject
            setupPresenterObject = New SetupPresenter()
            setupPresenterObject.Initialize()
            ' Get the file name from the registry.
            If Not System.IO.File.Exists(setupPresenterObject.FileName) Then
                LogError("Invalid XML file entered.", "20602::MPC File does not exist in the path specified in registry.")
                MessageBox.Show(Translate("20602::MPC File does not exist in the path specified in registry."), Translate(Me.PlugInName), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                Throw New GasFlowAnalyzerException("Invalid XML file entered.")
            End If

            ' Reset the total test count.
            TestElementPresenter.totalTestCount = 0
            dataServiceObject.LoadXml(setupPresenterObject.FileName)

            ' Both lists start empty, so index matches each new presenter's position; a test count
            ' of zero skips the loop and passes an empty collection on.
            For index = 0 To dataServiceObject.GetTestCount - 1
                testElementPresenters.Add(New TestElementPresenter())
                testElementObjects.Add(CType(testElementPresenters(index), ITestElement))
            Next

            ' Read test measurement values and populate the test container.
            testContainerObject = dataServiceObject.ReadConfigFile(testElementObjects)

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when initializing the class.", ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        Catch ex As COMException
            LogError("Exception when initializing the class.", ex.StackTrace, EnumMessageType.ErrorMessage)
            ' The COM error is reported with code 0 and not rethrown, so Initialize returns
            ' normally with whatever state was set before the failure.
            s.RaiseError("VTPlus", 0, Nothing, __MIDL___MIDL_itf_Ansur_TypeLib_0118_0001.EnumCustom)
            ' Do not throw for an escape.
        Catch ex As Exception
            LogError("Exception when initializing the class.", ex.StackTrace, EnumMessageType.ErrorMessage)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Log the errors to the log file.
    ''' </summary>
    Private Sub LogError(ByVal text As String, _
                         ByVal exception As String, _
                         Optional ByVal messageType As EnumMessageType = EnumMessageType.ErrorMessage)
        Try
            Dim messageText As New System.Text.StringBuilder
            messageText.Append(text)
            ' A Nothing stack trace is skipped; otherwise it is appended with no separator, e.g.
            ' "Exception when initializing the class." directly followed by the trace text.
            If Not exception Is Nothing Then
                messageText.Append(exception)
            End If
            LogClass.LogMessages(Me, messageText.ToString, messageType)
        Catch ex As Exception
            ' A logging failure is traced and rethrown, which replaces the exception the caller
            ' was logging.
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Convenience function to translate the supplied text.
    ''' </summary>
    ''' <param name="text">The text to be translated.</param>
    ''' <returns>string</returns>
    Public Function Translate(ByVal text As String) As String
        Try
            ' Returns Nothing rather than throwing when commonObject has not been created.
            If Not commonObject Is Nothing Then
                Return (commonObject.LanguageSet.Translate("VTPlus", text))
            End If
            Return Nothing
        Catch ex As COMException
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Function

#End Region

End Class

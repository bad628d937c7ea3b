Imports System.Globalization
Imports Common
Imports AnsurTypeLib
Imports PlugInPresenter

''' <summary>
''' Describes the device under test view used in the modal form
''' </summary>
Public Class DeviceUnderTestView
    Implements IDeviceUnderTestView

    ''' <summary>
    ''' The variable contains the object to the test settings.
    ''' </summary>
    ''' <remarks></remarks>
    Private _objTestSetup As ITestSetup

    ''' <summary>
    ''' The variable contains the object to the presenter.
    ''' </summary>
    ''' <remarks></remarks>
    Private _objDeviceUnderTestPresenter As DeviceUnderTestPresenter

    ''' <summary>
    ''' This method handles the loading functions. 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Initialize(ByVal objTestSetup As ITestSetup) _
        Implements PlugInPresenter.IDeviceUnderTestView.Initialize
        Try
            ' The presenter is created with this view before the setup is stored.
            _objDeviceUnderTestPresenter = New DeviceUnderTestPresenter(Me)
            _objTestSetup = objTestSetup
            ' _objTestSetup is assigned first, so TestSetupElement already returns the new setup
            ' while the load runs.
            _objDeviceUnderTestPresenter.LoadUserControl()
        Catch ex As GasFlowAnalyzerException
            ' Logs a timestamp in the current culture with the stack trace, then rethrows.
            LogMessages(Me, "Exception when loading the control." + Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex1 As Runtime.InteropServices.COMException
            LogMessages(Me, "Exception when loading the control." + Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex1.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception when loading the control." + Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
   End Sub

    ''' <summary>
    ''' This method handles the new Save function. 
    ''' </summary>
    ''' <remarks></remarks>
    Public Function SaveDetails() As ITestSetup _
        Implements IDeviceUnderTestView.SaveDetails
        Try
            ' Initialize must run first; before that the presenter is Nothing and this throws, and
            ' the error is logged and rethrown.
            _objDeviceUnderTestPresenter.SaveDetails()
        Catch ex As GasFlowAnalyzerException
            LogMessages(Me, "Exception when saving the template." + Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex1 As Runtime.InteropServices.COMException
            LogMessages(Me, "Exception when saving the template." + Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex1.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogMessages(Me, "Exception when saving the template." + Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
        ' Reached only when the save did not throw. It returns the object held in _objTestSetup.
        Return _objTestSetup
    End Function

    ''' <summary>
    ''' Get or set the data grid
    ''' </summary>
    ''' <value>The data grid for the device under test</value>
    ''' <returns>The data grid for the device under test</returns>
    ''' <remarks></remarks>
    Public Property DeviceUnderTestGrid() As System.Windows.Forms.DataGridView Implements PlugInPresenter.IDeviceUnderTestView.DeviceUnderTestGrid
        Get
            Return dgvDeviceUnderTest
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridView)
            ' This rebinds only the field and its WithEvents handlers; it does not add the new
            ' grid to Controls.
            dgvDeviceUnderTest = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the test setup element
    ''' </summary>
    ''' <value>The test setup element containing all values</value>
    ''' <returns>The test setup element containing all values</returns>
    ''' <remarks></remarks>
    Public Property TestSetupElement() As AnsurTypeLib.ITestSetup Implements IDeviceUnderTestView.TestSetupElement
        Get
            Return _objTestSetup
        End Get
        Set(ByVal value As ITestSetup)
            _objTestSetup = value
        End Set
    End Property
End Class

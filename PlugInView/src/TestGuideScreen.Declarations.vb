#Region "Imports"

Imports PlugInPresenter.TestGuidePresenter ' plugInPresenter
Imports PlugInView.FENSARA_Project.DVP.PlugInDTO.PlugInView ' for DTO databuffer
Imports FENSARA_Project.DVP.Graph ' For graph enum item
Imports FENSARA_Project.DVP.DeviceAccess ' For device enum item
Imports PlugInView.PlugIn305
Imports PlugInView.FENSARA_Project.DVP.PlugInDTO
Imports PlugInPresenter.TestGuidePresenter.RemarksSetting

#End Region

Partial Public Class TestGuideScreen
    Inherits System.Windows.Forms.Form
    Implements PlugInPresenter.ITestGuideView

    Public WithEvents lblTestStatus As System.Windows.Forms.Label
    Public WithEvents UCFullScreen As PlugInView.FullScreenView
    Public WithEvents UCWaveform As Graph.GraphView
    Public WithEvents cmbSelectGraph As System.Windows.Forms.ComboBox

#Region "Declarations"
    ''' <summary>
    ''' Shared flags last for the whole process and are seen by every instance. Opening a new screen
    ''' does not reset them, so any code that sets one must clear it itself.
    ''' </summary>
    Public Shared StopCheck As Boolean = False
    Public Shared autoAdv As Boolean = False
    ''' <summary>
    ''' Being Shared, this one lock is used by every TestGuideScreen instance, so code that locks on
    ''' it is serialized across all screens, not just within one.
    ''' </summary>
    Private Shared deviceConfigObj As New Object() ' Locking object
    Public Shared testGasSetting As Boolean = False ' frmGasSettings.vb is triggered from toolbar by clicking gassettings button.VT305Pymabtn_Click event on the btnPymGas icon
    'VtPlus
    Public Shared GasSettingVTPlus As Boolean = False ' VTPlus is triggered from toolbar by clicking GasSettings item under Setup menu
    'Mobile
    Public Shared GasSettingVTMobile As Boolean = False ' VTMobile is triggered from toolbar by clicking Gassettings button
    Public Shared GasSettingVT305 As Boolean = False ' VT305 is triggered from toolbar by clicking Gassettings button
    Public Shared AutoAdvanceTag As Boolean = False
    ''' <summary>
    ''' Created once when the class is first used and shared by all screens. A change made through
    ''' one screen is seen by the others.
    ''' </summary>
    Public Shared changeFilterMode As New VT305FilteringOption
#End Region


#Region "Events"


    ''' <summary>
    ''' Assigning a new object to this WithEvents field moves its Handles-clause handlers to that
    ''' object. Setting it to Nothing detaches them.
    ''' </summary>
    Public WithEvents vtmMobileZeroingmode As VTMobileZeroingMode

    Public WithEvents manualZeroEventForm As frmManualZeroing ' manual zeroing form
    Public WithEvents gasSettingsEventForm As frmGasSettings ' gasSettings form

#End Region


End Class

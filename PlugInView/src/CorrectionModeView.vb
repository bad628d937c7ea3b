' A user control that lets the user pick a correction mode from a combo box and writes the chosen
' mode into a shared preference object. One of the Initialise...Presenter methods must run first
' to create a CorrectionModePresenter bound to this view. LoadGasControl then stores the
' preference, switches the view to initialized and asks the presenter to load the controls, which
' it does through this class's interface properties. Once initialized, each selection change
' stores the selected item's key as a byte in the preference object and, if a PreferenceView is
' attached, raises its change event. Every handler logs an exception and then rethrows it.
Option Explicit On

Imports PlugInPresenter
Imports PlugInDTO
Imports System.Globalization
Imports Common

Public Class CorrectionModeView

    Inherits System.Windows.Forms.UserControl
    Implements ICorrectionModeView

#Region "Variables"
    ''' <summary>
    ''' Starts False and gates both adding combo items and writing selections back, so selection
    ''' events raised before LoadGasControl never touch IPreferenceObject while it is still Nothing.
    ''' </summary>
    Private initialized As Boolean
    Private correctionModePresenterObject As CorrectionModePresenter
    Private IPreferenceObject As IPreference
    Private IPreferenceViewObject As IPreferenceView

    ''' <summary>
    ''' May stay Nothing; selections are then still stored in the preference object, but no change
    ''' event is sent.
    ''' </summary>
    Private preferenceViewObject As PlugInView.PreferenceView

#End Region

#Region "Property"

    Public Property Initialize() As Boolean Implements ICorrectionModeView.Initialize
        Get
            Return initialized
        End Get
        Set(ByVal value As Boolean)
            initialized = value
        End Set
    End Property

    Public Property PreferenceView() As Object Implements ICorrectionModeView.PreferenceView
        Get
            Return preferenceViewObject
        End Get
        Set(ByVal value As Object)
            ' CType raises InvalidCastException for any object that is not a PreferenceView;
            ' Nothing is accepted.
            preferenceViewObject = CType(value, PlugInView.PreferenceView)
        End Set

    End Property

    Public Property PreferenceObject() As IPreference Implements ICorrectionModeView.PreferenceObject
        Get
            Return IPreferenceObject
        End Get
        Set(ByVal value As IPreference)
            IPreferenceObject = value
        End Set
    End Property

    Public Property VTPlusMobileCorrectionModeCombo() As System.Collections.Generic.KeyValuePair(Of Integer, String) Implements ICorrectionModeView.VTPlusMobileCorrectionModeCombo
        Get
            Return CType(cboCorrectionMode.SelectedItem, KeyValuePair(Of Integer, String))
        End Get
        Set(ByVal value As System.Collections.Generic.KeyValuePair(Of Integer, String))
            ' The setter appends an item rather than replacing the list, so the presenter fills
            ' the combo by setting this property once per mode; values set before initialization
            ' are dropped, and setting the same pair twice adds a duplicate.
            If initialized Then
                ' The pair's Value is shown to the user, while its Key is what the selection
                ' handler stores.
                cboCorrectionMode.DisplayMember = "Value"
                cboCorrectionMode.ValueMember = "Key"
                cboCorrectionMode.Items.Add(value)
            End If
        End Set
    End Property

    Public WriteOnly Property CorrectionModeLabel() As String Implements ICorrectionModeView.CorrectionModeLabel
        Set(ByVal value As String)
            lblCorrectionMode.Text = value
        End Set
    End Property

    Public Property VTPlusMobileCorrectionModeSelectedIndex() As Integer Implements PlugInPresenter.ICorrectionModeView.VTPlusMobileCorrectionModeSelectedIndex
        Get
            Return cboCorrectionMode.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Assigning SelectedIndex raises SelectedIndexChanged, so after initialization this
            ' also writes the mode into the preference object and sends the change event.
            cboCorrectionMode.SelectedIndex = value
        End Set
    End Property

#End Region

#Region "Methods"

#Region "Control Events"

    ''' <summary>
    ''' Stores the selected correction mode and sends the event to notify that the control selected value is changed.
    ''' </summary>
    Private Sub cboCorrectionMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCorrectionMode.SelectedIndexChanged

        Try

            ' Both checks are needed: before LoadGasControl the preference object is Nothing, and
            ' SelectedItem is Nothing when the index is -1.
            If initialized AndAlso Not cboCorrectionMode.SelectedItem Is Nothing Then
                'Setting Device object data(when control is changed) to global data
                IPreferenceObject.GasSettingsField.VTPlusMobile.GasCorrection.CorrectionMode.SetValue = CByte(cboCorrectionMode.SelectedItem.key)

                ' The key is read late-bound from SelectedItem; CByte turns key 2 into byte 2 but
                ' throws for keys outside 0 to 255, and that error lands in the general handler
                ' below.
                If Not preferenceViewObject Is Nothing Then
                    preferenceViewObject.SendChangeEvent()
                End If

            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the index of the CorrectionMode control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            ' Throw rethrows the same exception with its stack intact, so it leaves the event
            ' handler and reaches the WinForms code that raised the event.
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the index of the CorrectionMode control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the index of the CorrectionMode control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
#End Region

#Region "Initialisations"

    ''' <summary>
    ''' After construction the controls exist but are empty; items appear only once a presenter
    ''' exists and LoadGasControl has run.
    ''' </summary>
    Public Sub New()

        Try
            InitializeComponent()
        Catch gasException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gasException.StackTrace, EnumMessageType.Error)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Initialises the Presenter
    ''' </summary>
    Public Sub InitialiseCorrectionModePresenter()
        ' A new CorrectionModePresenter receives this view and replaces any presenter created
        ' earlier.
        Try
            'Assigning control object to presenter object for loading control values

            correctionModePresenterObject = New CorrectionModePresenter(Me)

        Catch gasException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gasException.StackTrace, EnumMessageType.Error)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Does exactly what InitialiseCorrectionModePresenter does, so either call satisfies
    ''' LoadGasControl's need for a presenter.
    ''' </summary>
    Public Sub InitialiseVT305CorrectionModePresenter()
        Try
            'Assigning control object to presenter object for loading control values

            correctionModePresenterObject = New CorrectionModePresenter(Me)

        Catch gasException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & gasException.StackTrace, EnumMessageType.Error)
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & comException.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while initialising the controls." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns this same instance, typed as the interface the presenter works with.
    ''' </summary>
    Friend Function GetObject() As ICorrectionModeView
        Return Me
    End Function

    ''' <summary>
    ''' Throws NullReferenceException unless an Initialise...Presenter method has run first. The
    ''' preference is stored before initialized is set to True, so selection events fired while the
    ''' presenter loads items find it in place, and initialized is set before LoadControls so the
    ''' combo setter accepts items.
    ''' </summary>
    Public Sub LoadGasControl(ByVal objPreference As IPreference)

        'Just copy reference for updating UI when resources are changed.
        IPreferenceObject = objPreference

        'Setting initialize true to update controls in presenter
        initialized = True

        'Load the control values through the presenter
        correctionModePresenterObject.LoadControls(IPreferenceObject)

    End Sub

#End Region

#End Region

End Class

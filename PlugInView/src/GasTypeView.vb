''' <summary>
''' Hosts a combo box through which the gas type setting of a preference object is chosen, with the
''' presenter deciding what the combo shows. InitializeGasTypePresenter builds the presenter around
''' this view. LoadGasControl then stores the preference, raises the initialized flag and asks the
''' presenter to load the controls. The presenter fills the combo by setting
''' VTPlusMobileGasTypeCombo once per entry. Once the flag is up, each selection change writes the
''' chosen key back into the preference and notifies the attached PreferenceView.
''' InitializeGasTypePresenter must run before LoadGasControl, because LoadGasControl calls the
''' presenter.
''' </summary>
Public Class GasTypeView
    Implements PlugInPresenter.IGasTypeView

    ''' <summary>
    ''' Both the combo setter and the selection handler check this gate. While it is False, entries
    ''' offered to the combo are discarded and selection changes are not written to the preference.
    ''' </summary>
    Private initialized As Boolean

    Private gasTypePresenterObject As PlugInPresenter.GasTypePresenter

    Private IPreferenceObject As PlugInDTO.IPreference
    Private preferenceViewObject As PreferenceView

    Public Property VTPlusMobileGasTypeCombo() As KeyValuePair(Of String, String) Implements PlugInPresenter.IGasTypeView.VTPlusMobileGasTypeCombo

        Get
            Return cboGasType.DataSource()
        End Get

        Set(ByVal value As KeyValuePair(Of String, String))
            ' Each assignment appends one key/value pair. The combo displays its Value and reports
            ' its Key, and the pair is simply dropped until the view is initialized.
            If initialized Then
                cboGasType.DisplayMember = ("Value")
                cboGasType.ValueMember = "Key"
                cboGasType.Items.Add(value)
            End If
        End Set
    End Property
    Public WriteOnly Property GasTypeLabel() As String Implements PlugInPresenter.IGasTypeView.GasTypeLabel
        Set(ByVal value As String)
            lblGasType.Text = value
        End Set
    End Property
    Public Property VTPlusMobileGasTypeSelectedIndex() As Integer Implements PlugInPresenter.IGasTypeView.VTPlusMobileGasTypeSelectedIndex
        Get
            Return cboGasType.SelectedIndex
        End Get

        Set(ByVal value As Integer)
            ' Setting the index raises SelectedIndexChanged, so once initialized this also writes
            ' the preference and sends the change event.
            cboGasType.SelectedIndex = value
        End Set

    End Property
    ''' <summary>
    ''' Exposes the same flag LoadGasControl sets, so setting it False stops new combo entries and
    ''' preference write-back.
    ''' </summary>
    Public Property Initialize() As Boolean Implements PlugInPresenter.IGasTypeView.Initialize
        Get
            Return initialized
        End Get
        Set(ByVal value As Boolean)
            initialized = value
        End Set
    End Property

    Public Property PreferenceView() As Object Implements PlugInPresenter.IGasTypeView.PreferenceView
        Get
            Return preferenceViewObject
        End Get

        Set(ByVal value As Object)
            ' CType throws InvalidCastException for any object that is not a PreferenceView, while
            ' Nothing is accepted and simply disables the change notification.
            preferenceViewObject = CType(value, PreferenceView)
        End Set
    End Property

    Public Property PreferenceObject() As PlugInDTO.IPreference Implements PlugInPresenter.IGasTypeView.PreferenceObject
        Get
            Return IPreferenceObject

        End Get
        Set(ByVal value As PlugInDTO.IPreference)
            IPreferenceObject = value
        End Set
    End Property

    Private Sub cboGasType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGasType.SelectedIndexChanged
        Try
            ' The tooltip shows the full selected text and is refreshed even before
            ' initialization.
            ToolTip1.SetToolTip(cboGasType, cboGasType.Text)
            If initialized Then
                ' The Key of the selected pair is read late-bound and stored as a string, so this
                ' depends on a preference object having been supplied through LoadGasControl or
                ' PreferenceObject.
                IPreferenceObject.GasSettingsField.VTPlusMobile.GasType.SetValue = CStr(cboGasType.SelectedItem.key)
                If (preferenceViewObject IsNot Nothing) Then
                    preferenceViewObject.SendChangeEvent()
                End If

            End If
        Catch GFAexception As Common.GasFlowAnalyzerException
            ' Each handler logs a timestamped message with the stack trace, then rethrows the
            ' original exception unchanged to the caller.
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the GasType control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + GFAexception.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch ComException As Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the GasType control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ComException.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the GasType control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, Common.EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    Public Sub New()
        Try
            Me.InitializeComponent()

        Catch GFAexception As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while initialising the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + GFAexception.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch ComException As Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while initialising the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ComException.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while initialising the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, Common.EnumMessageType.Errors)
            Throw
        End Try

    End Sub

    Public Sub InitializeGasTypePresenter()
        Try
            ' The presenter receives this view through its interface and drives it from then on.
            gasTypePresenterObject = New PlugInPresenter.GasTypePresenter(Me)
        Catch GFAexception As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while initialising the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + GFAexception.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch ComException As Runtime.InteropServices.COMException
            Common.LogClass.LogMessages(Me, "Exception while initialising the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ComException.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while initialising the controls." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, Common.EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    Friend Function GetObject() As PlugInPresenter.IGasTypeView
        Return Me
    End Function
    ''' <summary>
    ''' The flag is set before LoadControls so that entries and selections the presenter pushes
    ''' during loading are accepted and written through.
    ''' </summary>
    Public Sub LoadGasControl(ByVal objPreference As PlugInDTO.IPreference)
        IPreferenceObject = objPreference
        initialized = True
        gasTypePresenterObject.LoadControls(IPreferenceObject)
    End Sub

    Private Sub lblGasType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGasType.Click

    End Sub
    Private Sub GasTypeView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class

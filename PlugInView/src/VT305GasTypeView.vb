''' <summary>
''' VT305 gas type selector view, kept apart from the VT Plus/VT Mobile one so each device keeps its
''' own choice. The preference presenter fills it through IVT305GasType, and a new selection is
''' written to the VT305 gas settings.
''' </summary>
Public Class VT305GasTypeView
    Implements PlugInPresenter.IVT305GasType

    Private initialized As Boolean
    Private vt305GasTypePresenterObject As PlugInPresenter.VT305GasTypePresenter
    Private IPreferenceObject As PlugInDTO.IPreference
    Private preferenceViewObject As PreferenceView

    Public Property VT305GasTypeCombo() As KeyValuePair(Of String, String) Implements PlugInPresenter.IVT305GasType.VT305GasTypeCombo
        Get
            Return cboGasType.DataSource()
        End Get
        Set(ByVal value As KeyValuePair(Of String, String))
            If initialized Then
                cboGasType.DisplayMember = ("Value")
                cboGasType.ValueMember = "Key"
                cboGasType.Items.Add(value)
            End If
        End Set
    End Property

    Public WriteOnly Property VT305GasTypeLabel() As String Implements PlugInPresenter.IVT305GasType.VT305GasTypeLabel
        Set(ByVal value As String)
            lblGasType.Text = value
        End Set
    End Property

    Public Property VT305GasTypeSelectedIndex() As Integer Implements PlugInPresenter.IVT305GasType.VT305GasTypeSelectedIndex
        Get
            Return cboGasType.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            cboGasType.SelectedIndex = value
        End Set
    End Property

    Public Property Initialize() As Boolean Implements PlugInPresenter.IVT305GasType.Initialize
        Get
            Return initialized
        End Get
        Set(ByVal value As Boolean)
            initialized = value
        End Set
    End Property

    Public Property PreferenceView() As Object Implements PlugInPresenter.IVT305GasType.PreferenceView
        Get
            Return preferenceViewObject
        End Get
        Set(ByVal value As Object)
            preferenceViewObject = CType(value, PreferenceView)
        End Set
    End Property

    Public Property PreferenceObject() As PlugInDTO.IPreference Implements PlugInPresenter.IVT305GasType.PreferenceObject
        Get
            Return IPreferenceObject
        End Get
        Set(ByVal value As PlugInDTO.IPreference)
            IPreferenceObject = value
        End Set
    End Property

    Private Sub cboGasType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGasType.SelectedIndexChanged
        Try
            ToolTip1.SetToolTip(cboGasType, cboGasType.Text)
            If initialized Then
                IPreferenceObject.GasSettingsField.VT305.GasType.SetValue = CStr(cboGasType.SelectedItem.key)
                If (preferenceViewObject IsNot Nothing) Then
                    preferenceViewObject.SendChangeEvent()
                End If
            End If
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the VT305 GasType control." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, Common.EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub InitializeGasTypePresenter()
        vt305GasTypePresenterObject = New PlugInPresenter.VT305GasTypePresenter(Me)
    End Sub

    Friend Function GetObject() As PlugInPresenter.IVT305GasType
        Return Me
    End Function
End Class

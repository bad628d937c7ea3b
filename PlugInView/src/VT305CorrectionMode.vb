''' <summary>
''' VT305 correction mode selector. Its caption is set on the preference screen
''' (IPreferenceView.VT305GasCorrectionText); it lists modes as key and caption pairs and writes the
''' chosen key to the VT305 gas correction settings.
''' </summary>
Public Class VT305CorrectionMode
    Implements PlugInPresenter.IVT305CorrectionMode

    Private initialized As Boolean
    Private vt305CorrectionModePresenterObject As PlugInPresenter.VT305CorrectionModePresenter
    Private IPreferenceObject As PlugInDTO.IPreference
    Private preferenceViewObject As PreferenceView

    Public Property Initialize() As Boolean Implements PlugInPresenter.IVT305CorrectionMode.Initialize
        Get
            Return initialized
        End Get
        Set(ByVal value As Boolean)
            initialized = value
        End Set
    End Property

    Public Property PreferenceView() As Object Implements PlugInPresenter.IVT305CorrectionMode.PreferenceView
        Get
            Return preferenceViewObject
        End Get
        Set(ByVal value As Object)
            preferenceViewObject = CType(value, PreferenceView)
        End Set
    End Property

    Public Property PreferenceObject() As PlugInDTO.IPreference Implements PlugInPresenter.IVT305CorrectionMode.PreferenceObject
        Get
            Return IPreferenceObject
        End Get
        Set(ByVal value As PlugInDTO.IPreference)
            IPreferenceObject = value
        End Set
    End Property

    Public Property VT305CorrectionModeCombo() As KeyValuePair(Of Integer, String) Implements PlugInPresenter.IVT305CorrectionMode.VT305CorrectionModeCombo
        Get
            Return CType(cboCorrectionMode.SelectedItem, KeyValuePair(Of Integer, String))
        End Get
        Set(ByVal value As KeyValuePair(Of Integer, String))
            If initialized Then
                cboCorrectionMode.DisplayMember = "Value"
                cboCorrectionMode.ValueMember = "Key"
                cboCorrectionMode.Items.Add(value)
            End If
        End Set
    End Property

    Public Property VT305CorrectionModeSelectedIndex() As Integer Implements PlugInPresenter.IVT305CorrectionMode.VT305CorrectionModeSelectedIndex
        Get
            Return cboCorrectionMode.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            cboCorrectionMode.SelectedIndex = value
        End Set
    End Property

    Private Sub cboCorrectionMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCorrectionMode.SelectedIndexChanged
        Try
            If initialized AndAlso Not cboCorrectionMode.SelectedItem Is Nothing Then
                IPreferenceObject.GasSettingsField.VT305.GasCorrection.CorrectionMode.SetValue = CByte(cboCorrectionMode.SelectedItem.key)
                If Not preferenceViewObject Is Nothing Then
                    preferenceViewObject.SendChangeEvent()
                End If
            End If
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while changing the index of the VT305 CorrectionMode control." & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub InitialiseVT305CorrectionModePresenter()
        vt305CorrectionModePresenterObject = New PlugInPresenter.VT305CorrectionModePresenter(Me)
    End Sub

    Friend Function GetObject() As PlugInPresenter.IVT305CorrectionMode
        Return Me
    End Function
End Class

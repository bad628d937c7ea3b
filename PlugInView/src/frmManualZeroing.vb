' Form that confirms or cancels manual zeroing. OK closes the form and then raises okClickHandle
' with optSelected, which callers set beforehand. Cancel clears
' DeviceCommunication.IsManualZeroStarted and closes without raising the event. Load sets the icon
' and the translated button captions through the PlugInConstants object made in the constructor.
Imports DeviceAccess
Imports Common
Imports AnsurLng
Imports DVP_Resources
Public Class frmManualZeroing
  
    Public Event okClickHandle(ByVal opt As String)
    Public optSelected As String
    Private commonClassObject As PlugInConstants

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
        
        ' Raised after Close, so handlers get optSelected once the form is closed; it is Nothing
        ' unless a caller assigned it.
        RaiseEvent okClickHandle(optSelected)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DeviceCommunication.IsManualZeroStarted = False
        Me.Close()
    End Sub
    Private Sub frmManualZeroing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ResourceDLL As New GResourceLocator
        Me.Icon = System.Drawing.Icon.FromHandle(CType(ResourceDLL.RES_LoadIcon(EIconResourceID__.ICON_VT_PLUS_START_300X300_ICON), stdole.StdPicture).Handle)

        btnOK.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20258::OK")
        btnCancel.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20259::Cancel")
    End Sub
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Built here because Load reads LanguageSet from it, and Load only runs after the
        ' constructor.
        commonClassObject = New PlugInConstants
        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class

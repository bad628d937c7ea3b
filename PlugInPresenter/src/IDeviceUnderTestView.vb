' Grid view contract: Initialize takes a test setup, SaveDetails returns one, and the grid itself
' is exposed.
Imports System.Windows.Forms

Public Interface IDeviceUnderTestView
    Property TestSetupElement() As AnsurTypeLib.ITestSetup
    Property DeviceUnderTestGrid() As DataGridView
    Sub Initialize(ByVal objTestSetup As AnsurTypeLib.ITestSetup)
    Function SaveDetails() As AnsurTypeLib.ITestSetup
End Interface

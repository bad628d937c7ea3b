Imports System.Windows.Forms
Imports Xunit

' A plug-in dialog docked into the host's window, as the host docks it (IDialog.Dock with its window's handle).
Public Class DockTests
    Inherits PastTheLicence

    <Fact>
    Public Sub SetupDialogDocksIntoTheHostsWindow()
        Dim view As New PlugInView.CustomSetupView(1000)
        Using host As New Form
            host.Show()
            Dim dialog As AnsurTypeLib.IDialog = view
            dialog.Dock(host.Handle.ToInt32())
            Assert.Same(host, view.Parent)
            Assert.True(dialog.IsDocked)
        End Using
    End Sub

End Class

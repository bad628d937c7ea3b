''' <summary>
''' Shows help pictures: clicking a node in the help tree loads the image whose resource name equals
''' the node's Name and puts it in the picture box.
''' </summary>
Public Class HelpView

    Dim rmHelpImages As Resources.ResourceManager

#Region "Private methods"
    Private Sub ucHelpScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rmHelpImages = My.Resources.TestGuideResource.ResourceManager
    End Sub
#End Region

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub tvHelpContent_NodeClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvHelpMenu.NodeMouseClick
        rmHelpImages = My.Resources.TestGuideResource.ResourceManager
        Dim oldImage As System.Drawing.Image = pbHelpImage.Image
        pbHelpImage.Image = CType(rmHelpImages.GetObject(e.Node.Name), System.Drawing.Image)
        ' The previous image is disposed only after being replaced.
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
End Class

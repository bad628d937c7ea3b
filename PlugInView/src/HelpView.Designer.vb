<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("On Y piece")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("On Inspiratory limb")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("On Expiratory limb")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("The VT PLUS and VTPLUS HF", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3})
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("On Y piece")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("On Inspiratory limb")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("On Expiratory limb")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("The VT Mobile", New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode6, TreeNode7})
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("On Y piece")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("The VT 305", New System.Windows.Forms.TreeNode() {TreeNode9})
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("How to attach a ventilator to:", New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode8, TreeNode10})
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("The VT PLUS and VTPLUS HF")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("The VT Mobile")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("How to attach a wallmount pressure to the high pressure port of:", New System.Windows.Forms.TreeNode() {TreeNode12, TreeNode13})
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("The VT PLUS and VTPLUS HF")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("The VT Mobile")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("How to measure a low pressure to the low pressure port of:", New System.Windows.Forms.TreeNode() {TreeNode15, TreeNode16})
        Me.tvHelpMenu = New System.Windows.Forms.TreeView
        Me.scHelpContent = New System.Windows.Forms.SplitContainer
        Me.pbHelpImage = New System.Windows.Forms.PictureBox
        Me.scHelpContent.Panel1.SuspendLayout()
        Me.scHelpContent.Panel2.SuspendLayout()
        Me.scHelpContent.SuspendLayout()
        CType(Me.pbHelpImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tvHelpMenu
        '
        Me.tvHelpMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvHelpMenu.Location = New System.Drawing.Point(0, 0)
        Me.tvHelpMenu.Name = "tvHelpMenu"
        TreeNode1.Name = "VTPlusonYPiece"
        TreeNode1.Text = "On Y piece"
        TreeNode2.Name = "VTPlusInsp"
        TreeNode2.Text = "On Inspiratory limb"
        TreeNode3.Name = "VTPlusExp"
        TreeNode3.Text = "On Expiratory limb"
        TreeNode4.Name = "CN1"
        TreeNode4.Text = "The VT PLUS and VTPLUS HF"
        TreeNode5.Name = "VTMonYpiece"
        TreeNode5.Text = "On Y piece"
        TreeNode6.Name = "VTMonInsp"
        TreeNode6.Text = "On Inspiratory limb"
        TreeNode7.Name = "VTMonExp"
        TreeNode7.Text = "On Expiratory limb"
        TreeNode8.Name = "CN2"
        TreeNode8.Text = "The VT Mobile"
        TreeNode9.Name = "VT305onYpiece"
        TreeNode9.Text = "On Y piece"
        TreeNode10.Name = "CN3"
        TreeNode10.Text = "The VT 305"
        TreeNode11.Name = "N1"
        TreeNode11.Text = "How to attach a ventilator to:"
        TreeNode12.Name = "VTPlusHighPressure"
        TreeNode12.Text = "The VT PLUS and VTPLUS HF"
        TreeNode13.Name = "HighPressuretoVTM"
        TreeNode13.Text = "The VT Mobile"
        TreeNode14.Name = "N2"
        TreeNode14.Text = "How to attach a wallmount pressure to the high pressure port of:"
        TreeNode15.Name = "VTPlusLowPressue"
        TreeNode15.Text = "The VT PLUS and VTPLUS HF"
        TreeNode16.Name = "LowPressuretoVTM"
        TreeNode16.Text = "The VT Mobile"
        TreeNode17.Name = "N3"
        TreeNode17.Text = "How to measure a low pressure to the low pressure port of:"
        Me.tvHelpMenu.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode11, TreeNode14, TreeNode17})
        Me.tvHelpMenu.Size = New System.Drawing.Size(345, 231)
        Me.tvHelpMenu.TabIndex = 1
        '
        'scHelpContent
        '
        Me.scHelpContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scHelpContent.Location = New System.Drawing.Point(0, 0)
        Me.scHelpContent.Name = "scHelpContent"
        '
        'scHelpContent.Panel1
        '
        Me.scHelpContent.Panel1.AutoScroll = True
        Me.scHelpContent.Panel1.Controls.Add(Me.tvHelpMenu)
        '
        'scHelpContent.Panel2
        '
        Me.scHelpContent.Panel2.AutoScroll = True
        Me.scHelpContent.Panel2.Controls.Add(Me.pbHelpImage)
        Me.scHelpContent.Size = New System.Drawing.Size(683, 231)
        Me.scHelpContent.SplitterDistance = 345
        Me.scHelpContent.TabIndex = 2
        '
        'pbHelpImage
        '
        Me.pbHelpImage.BackColor = System.Drawing.Color.White
        Me.pbHelpImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbHelpImage.Location = New System.Drawing.Point(0, 0)
        Me.pbHelpImage.Name = "pbHelpImage"
        Me.pbHelpImage.Size = New System.Drawing.Size(334, 231)
        Me.pbHelpImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbHelpImage.TabIndex = 0
        Me.pbHelpImage.TabStop = False
        '
        'HelpView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.scHelpContent)
        Me.Name = "HelpView"
        Me.Size = New System.Drawing.Size(683, 231)
        Me.scHelpContent.Panel1.ResumeLayout(False)
        Me.scHelpContent.Panel2.ResumeLayout(False)
        Me.scHelpContent.ResumeLayout(False)
        CType(Me.pbHelpImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tvHelpMenu As System.Windows.Forms.TreeView
    Friend WithEvents scHelpContent As System.Windows.Forms.SplitContainer
    Friend WithEvents pbHelpImage As System.Windows.Forms.PictureBox

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScaleXView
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScaleXView))
        Me.ilstAutoScaleXImages = New System.Windows.Forms.ImageList(Me.components)
        Me.listManualScaleXImages = New System.Windows.Forms.ImageList(Me.components)
        Me.imgScale0 = New System.Windows.Forms.PictureBox()
        Me.imgScale1 = New System.Windows.Forms.PictureBox()
        Me.imgScale2 = New System.Windows.Forms.PictureBox()
        Me.imgScale3 = New System.Windows.Forms.PictureBox()
        Me.imgScale4 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.imgScale0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScale1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScale2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScale3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScale4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ilstAutoScaleXImages
        '
        Me.ilstAutoScaleXImages.ImageStream = CType(resources.GetObject("ilstAutoScaleXImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilstAutoScaleXImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ilstAutoScaleXImages.Images.SetKeyName(0, "AutoRightMost.bmp")
        Me.ilstAutoScaleXImages.Images.SetKeyName(1, "AutoRight.bmp")
        Me.ilstAutoScaleXImages.Images.SetKeyName(2, "AutoCheckXAxix.bmp")
        Me.ilstAutoScaleXImages.Images.SetKeyName(3, "AutoLeft.bmp")
        Me.ilstAutoScaleXImages.Images.SetKeyName(4, "AutoLeftMost.bmp")
        '
        'listManualScaleXImages
        '
        Me.listManualScaleXImages.ImageStream = CType(resources.GetObject("listManualScaleXImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.listManualScaleXImages.TransparentColor = System.Drawing.Color.Transparent
        Me.listManualScaleXImages.Images.SetKeyName(0, "ManualRightMost.bmp")
        Me.listManualScaleXImages.Images.SetKeyName(1, "ManualRight.bmp")
        Me.listManualScaleXImages.Images.SetKeyName(2, "ManualCheckedXAxis.bmp")
        Me.listManualScaleXImages.Images.SetKeyName(3, "ManualLeft.bmp")
        Me.listManualScaleXImages.Images.SetKeyName(4, "ManualLeftMost.bmp")
        '
        'imgScale0
        '
        Me.imgScale0.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.imgScale0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgScale0.Dock = System.Windows.Forms.DockStyle.Left
        Me.imgScale0.Image = Me.listManualScaleXImages.Images(0)
        Me.imgScale0.Location = New System.Drawing.Point(72, 0)
        Me.imgScale0.Name = "imgScale0"
        Me.imgScale0.Size = New System.Drawing.Size(18, 19)
        Me.imgScale0.TabIndex = 4
        Me.imgScale0.TabStop = False
        '
        'imgScale1
        '
        Me.imgScale1.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.imgScale1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgScale1.Dock = System.Windows.Forms.DockStyle.Left
        Me.imgScale1.Image = Me.listManualScaleXImages.Images(1)
        Me.imgScale1.Location = New System.Drawing.Point(54, 0)
        Me.imgScale1.Name = "imgScale1"
        Me.imgScale1.Size = New System.Drawing.Size(18, 19)
        Me.imgScale1.TabIndex = 3
        Me.imgScale1.TabStop = False
        '
        'imgScale2
        '
        Me.imgScale2.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.imgScale2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgScale2.Dock = System.Windows.Forms.DockStyle.Left
        Me.imgScale2.Image = Me.listManualScaleXImages.Images(2)
        Me.imgScale2.Location = New System.Drawing.Point(36, 0)
        Me.imgScale2.Name = "imgScale2"
        Me.imgScale2.Size = New System.Drawing.Size(18, 19)
        Me.imgScale2.TabIndex = 2
        Me.imgScale2.TabStop = False
        '
        'imgScale3
        '
        Me.imgScale3.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.imgScale3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgScale3.Dock = System.Windows.Forms.DockStyle.Left
        Me.imgScale3.Image = Me.listManualScaleXImages.Images(3)
        Me.imgScale3.Location = New System.Drawing.Point(18, 0)
        Me.imgScale3.Name = "imgScale3"
        Me.imgScale3.Size = New System.Drawing.Size(18, 19)
        Me.imgScale3.TabIndex = 1
        Me.imgScale3.TabStop = False
        '
        'imgScale4
        '
        Me.imgScale4.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.imgScale4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgScale4.Dock = System.Windows.Forms.DockStyle.Left
        Me.imgScale4.Image = Me.listManualScaleXImages.Images(4)
        Me.imgScale4.Location = New System.Drawing.Point(0, 0)
        Me.imgScale4.Name = "imgScale4"
        Me.imgScale4.Size = New System.Drawing.Size(18, 19)
        Me.imgScale4.TabIndex = 0
        Me.imgScale4.TabStop = False
        '
        'ScaleXView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.imgScale0)
        Me.Controls.Add(Me.imgScale1)
        Me.Controls.Add(Me.imgScale2)
        Me.Controls.Add(Me.imgScale3)
        Me.Controls.Add(Me.imgScale4)
        Me.Name = "ScaleXView"
        Me.Size = New System.Drawing.Size(93, 19)
        CType(Me.imgScale0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScale1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScale2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScale3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScale4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ilstAutoScaleXImages As System.Windows.Forms.ImageList
    Friend WithEvents listManualScaleXImages As System.Windows.Forms.ImageList
    Friend WithEvents imgScale4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgScale3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgScale2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgScale1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgScale0 As System.Windows.Forms.PictureBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScaleYView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScaleYView))
        Me.listManualScaleYImages = New System.Windows.Forms.ImageList(Me.components)
        Me.ilstAutoScaleYImages = New System.Windows.Forms.ImageList(Me.components)
        Me.imgScale4 = New System.Windows.Forms.PictureBox
        Me.imgScale1 = New System.Windows.Forms.PictureBox
        Me.imgScale3 = New System.Windows.Forms.PictureBox
        Me.imgScale2 = New System.Windows.Forms.PictureBox
        Me.imgScale0 = New System.Windows.Forms.PictureBox
        CType(Me.imgScale4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScale1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScale3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScale2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScale0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'listManualScaleYImages
        '
        Me.listManualScaleYImages.ImageStream = CType(resources.GetObject("listManualScaleYImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.listManualScaleYImages.TransparentColor = System.Drawing.Color.Transparent
        Me.listManualScaleYImages.Images.SetKeyName(0, "ManualUpMost.bmp")
        Me.listManualScaleYImages.Images.SetKeyName(1, "ManualUp.bmp")
        Me.listManualScaleYImages.Images.SetKeyName(2, "ManualXAxisChecked.bmp")
        Me.listManualScaleYImages.Images.SetKeyName(3, "ManualDown.bmp")
        Me.listManualScaleYImages.Images.SetKeyName(4, "ManulDownMost.bmp")
        '
        'ilstAutoScaleYImages
        '
        Me.ilstAutoScaleYImages.ImageStream = CType(resources.GetObject("ilstAutoScaleYImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilstAutoScaleYImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ilstAutoScaleYImages.Images.SetKeyName(0, "AutoUpMost.bmp")
        Me.ilstAutoScaleYImages.Images.SetKeyName(1, "AutoUp.bmp")
        Me.ilstAutoScaleYImages.Images.SetKeyName(2, "AutoCheckedXAxis.bmp")
        Me.ilstAutoScaleYImages.Images.SetKeyName(3, "AutoDown.bmp")
        Me.ilstAutoScaleYImages.Images.SetKeyName(4, "AutoDownMost.bmp")
        '
        'imgScale4
        '
        Me.imgScale4.BackColor = System.Drawing.Color.Black
        Me.imgScale4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgScale4.Image = Me.listManualScaleYImages.Images(4)
        Me.imgScale4.Location = New System.Drawing.Point(1, 71)
        Me.imgScale4.Name = "imgScale4"
        Me.imgScale4.Size = New System.Drawing.Size(20, 18)
        Me.imgScale4.TabIndex = 9
        Me.imgScale4.TabStop = False
        '
        'imgScale1
        '
        Me.imgScale1.BackColor = System.Drawing.Color.Black
        Me.imgScale1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgScale1.Image = Me.listManualScaleYImages.Images(1)
        Me.imgScale1.Location = New System.Drawing.Point(1, 18)
        Me.imgScale1.Name = "imgScale1"
        Me.imgScale1.Size = New System.Drawing.Size(20, 18)
        Me.imgScale1.TabIndex = 8
        Me.imgScale1.TabStop = False
        '
        'imgScale3
        '
        Me.imgScale3.BackColor = System.Drawing.Color.Black
        Me.imgScale3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgScale3.Image = Me.listManualScaleYImages.Images(3)
        Me.imgScale3.Location = New System.Drawing.Point(1, 53)
        Me.imgScale3.Name = "imgScale3"
        Me.imgScale3.Size = New System.Drawing.Size(20, 18)
        Me.imgScale3.TabIndex = 7
        Me.imgScale3.TabStop = False
        '
        'imgScale2
        '
        Me.imgScale2.BackColor = System.Drawing.Color.Black
        Me.imgScale2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgScale2.Image = Me.listManualScaleYImages.Images(2)
        Me.imgScale2.Location = New System.Drawing.Point(1, 36)
        Me.imgScale2.Name = "imgScale2"
        Me.imgScale2.Size = New System.Drawing.Size(20, 18)
        Me.imgScale2.TabIndex = 6
        Me.imgScale2.TabStop = False
        '
        'imgScale0
        '
        Me.imgScale0.BackColor = System.Drawing.Color.Black
        Me.imgScale0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgScale0.Image = Me.listManualScaleYImages.Images(0)
        Me.imgScale0.Location = New System.Drawing.Point(1, 0)
        Me.imgScale0.Name = "imgScale0"
        Me.imgScale0.Size = New System.Drawing.Size(20, 18)
        Me.imgScale0.TabIndex = 5
        Me.imgScale0.TabStop = False
        '
        'ScaleYView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.imgScale4)
        Me.Controls.Add(Me.imgScale1)
        Me.Controls.Add(Me.imgScale3)
        Me.Controls.Add(Me.imgScale2)
        Me.Controls.Add(Me.imgScale0)
        Me.Name = "ScaleYView"
        Me.Size = New System.Drawing.Size(21, 91)
        CType(Me.imgScale4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScale1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScale3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScale2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScale0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents listManualScaleYImages As System.Windows.Forms.ImageList
    Friend WithEvents ilstAutoScaleYImages As System.Windows.Forms.ImageList
    Friend WithEvents imgScale0 As System.Windows.Forms.PictureBox
    Friend WithEvents imgScale2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgScale3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgScale1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgScale4 As System.Windows.Forms.PictureBox

End Class

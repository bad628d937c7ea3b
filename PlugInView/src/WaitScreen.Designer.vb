<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaitScreen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                ' This also disposes both timers, because they were created with this container.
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
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pbWait = New System.Windows.Forms.PictureBox
        Me.lblCounter = New System.Windows.Forms.Label
        Me.lblPleaseWait = New System.Windows.Forms.Label
        CType(Me.pbWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'pbWait
        '
        Me.pbWait.BackColor = System.Drawing.Color.Transparent
        Me.pbWait.Image = My.Resources.Resources.W1
        Me.pbWait.InitialImage = My.Resources.Resources.W1
        Me.pbWait.Location = New System.Drawing.Point(38, 24)
        Me.pbWait.Margin = New System.Windows.Forms.Padding(2)
        Me.pbWait.Name = "pbWait"
        Me.pbWait.Size = New System.Drawing.Size(119, 71)
        Me.pbWait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbWait.TabIndex = 3
        Me.pbWait.TabStop = False
        '
        'lblCounter
        '
        Me.lblCounter.AutoSize = True
        Me.lblCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCounter.Location = New System.Drawing.Point(65, 110)
        Me.lblCounter.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter.Name = "lblCounter"
        Me.lblCounter.Size = New System.Drawing.Size(54, 13)
        Me.lblCounter.TabIndex = 6
        Me.lblCounter.Text = "1 of 120"
        '
        'lblPleaseWait
        '
        Me.lblPleaseWait.AutoSize = True
        Me.lblPleaseWait.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPleaseWait.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPleaseWait.Location = New System.Drawing.Point(55, 9)
        Me.lblPleaseWait.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPleaseWait.Name = "lblPleaseWait"
        Me.lblPleaseWait.Size = New System.Drawing.Size(75, 13)
        Me.lblPleaseWait.TabIndex = 7
        Me.lblPleaseWait.Text = "Please Wait"
        '
        'WaitScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(185, 171)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblPleaseWait)
        Me.Controls.Add(Me.lblCounter)
        Me.Controls.Add(Me.pbWait)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "WaitScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SELMETRA BIOMEDICAL TEST"
        Me.TransparencyKey = System.Drawing.Color.Transparent
        CType(Me.pbWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' Timer2 ticks every 1000 ms for the seconds count. No interval is set here for Timer1, so its
    ''' frames use the Timer default of 100 ms.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pbWait As System.Windows.Forms.PictureBox
    Friend WithEvents lblCounter As System.Windows.Forms.Label
    Friend WithEvents lblPleaseWait As System.Windows.Forms.Label
End Class

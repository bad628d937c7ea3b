<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MinMAxAvgView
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MinMAxAvgView))
        Me.PnlStatus = New System.Windows.Forms.Panel()
        Me.pbHelpCorrUnit = New System.Windows.Forms.PictureBox()
        Me.lblEndPressure = New System.Windows.Forms.Label()
        Me.lblStartPressure = New System.Windows.Forms.Label()
        Me.lblEndPressureLabel = New System.Windows.Forms.Label()
        Me.lblStartPressureLabel = New System.Windows.Forms.Label()
        Me.lblRemainingTime = New System.Windows.Forms.Label()
        Me.lblCorecMode = New System.Windows.Forms.Label()
        Me.lblRemainTimeLabel = New System.Windows.Forms.Label()
        Me.lblElapsedTime = New System.Windows.Forms.Label()
        Me.lblParameterName = New System.Windows.Forms.Label()
        Me.lblCorrectionMode = New System.Windows.Forms.Label()
        Me.lblElapsedTimeLabel = New System.Windows.Forms.Label()
        Me.lblAutoZero = New System.Windows.Forms.Label()
        Me.lblAutoZerolabel = New System.Windows.Forms.Label()
        Me.lblFlowPortSelected = New System.Windows.Forms.Label()
        Me.lblFlowPort = New System.Windows.Forms.Label()
        Me.lblMaxValue = New System.Windows.Forms.Label()
        Me.lblMaximumValue = New System.Windows.Forms.Label()
        Me.lblMinValue = New System.Windows.Forms.Label()
        Me.lblMinimumValue = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.tbTestDesc = New System.Windows.Forms.RichTextBox()
        Me.tlpMinMax = New System.Windows.Forms.TableLayoutPanel()
        Me.btnExpandCollapse = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PnlStatus.SuspendLayout()
        CType(Me.pbHelpCorrUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.tlpMinMax.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlStatus
        '
        Me.PnlStatus.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PnlStatus.BackColor = System.Drawing.Color.White
        Me.PnlStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlStatus.Controls.Add(Me.pbHelpCorrUnit)
        Me.PnlStatus.Controls.Add(Me.lblEndPressure)
        Me.PnlStatus.Controls.Add(Me.lblStartPressure)
        Me.PnlStatus.Controls.Add(Me.lblEndPressureLabel)
        Me.PnlStatus.Controls.Add(Me.lblStartPressureLabel)
        Me.PnlStatus.Controls.Add(Me.lblRemainingTime)
        Me.PnlStatus.Controls.Add(Me.lblCorecMode)
        Me.PnlStatus.Controls.Add(Me.lblRemainTimeLabel)
        Me.PnlStatus.Controls.Add(Me.lblElapsedTime)
        Me.PnlStatus.Controls.Add(Me.lblParameterName)
        Me.PnlStatus.Controls.Add(Me.lblCorrectionMode)
        Me.PnlStatus.Controls.Add(Me.lblElapsedTimeLabel)
        Me.PnlStatus.Controls.Add(Me.lblAutoZero)
        Me.PnlStatus.Controls.Add(Me.lblAutoZerolabel)
        Me.PnlStatus.Controls.Add(Me.lblFlowPortSelected)
        Me.PnlStatus.Controls.Add(Me.lblFlowPort)
        Me.PnlStatus.Controls.Add(Me.lblMaxValue)
        Me.PnlStatus.Controls.Add(Me.lblMaximumValue)
        Me.PnlStatus.Controls.Add(Me.lblMinValue)
        Me.PnlStatus.Controls.Add(Me.lblMinimumValue)
        Me.PnlStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlStatus.Location = New System.Drawing.Point(0, 0)
        Me.PnlStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlStatus.Name = "PnlStatus"
        Me.PnlStatus.Size = New System.Drawing.Size(310, 150)
        Me.PnlStatus.TabIndex = 15
        '
        'pbHelpCorrUnit
        '
        Me.pbHelpCorrUnit.Image = CType(resources.GetObject("pbHelpCorrUnit.Image"), System.Drawing.Image)
        Me.pbHelpCorrUnit.Location = New System.Drawing.Point(261, 4)
        Me.pbHelpCorrUnit.Name = "pbHelpCorrUnit"
        Me.pbHelpCorrUnit.Size = New System.Drawing.Size(13, 14)
        Me.pbHelpCorrUnit.TabIndex = 19
        Me.pbHelpCorrUnit.TabStop = False
        '
        'lblEndPressure
        '
        Me.lblEndPressure.Location = New System.Drawing.Point(243, 114)
        Me.lblEndPressure.Name = "lblEndPressure"
        Me.lblEndPressure.Size = New System.Drawing.Size(55, 15)
        Me.lblEndPressure.TabIndex = 18
        '
        'lblStartPressure
        '
        Me.lblStartPressure.Location = New System.Drawing.Point(243, 88)
        Me.lblStartPressure.Name = "lblStartPressure"
        Me.lblStartPressure.Size = New System.Drawing.Size(55, 15)
        Me.lblStartPressure.TabIndex = 17
        '
        'lblEndPressureLabel
        '
        Me.lblEndPressureLabel.AutoSize = True
        Me.lblEndPressureLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndPressureLabel.Location = New System.Drawing.Point(179, 110)
        Me.lblEndPressureLabel.Name = "lblEndPressureLabel"
        Me.lblEndPressureLabel.Size = New System.Drawing.Size(56, 26)
        Me.lblEndPressureLabel.TabIndex = 16
        Me.lblEndPressureLabel.Text = "End" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pressure"
        '
        'lblStartPressureLabel
        '
        Me.lblStartPressureLabel.AutoSize = True
        Me.lblStartPressureLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartPressureLabel.Location = New System.Drawing.Point(179, 82)
        Me.lblStartPressureLabel.Name = "lblStartPressureLabel"
        Me.lblStartPressureLabel.Size = New System.Drawing.Size(56, 26)
        Me.lblStartPressureLabel.TabIndex = 15
        Me.lblStartPressureLabel.Text = "Start" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pressure"
        '
        'lblRemainingTime
        '
        Me.lblRemainingTime.AutoSize = True
        Me.lblRemainingTime.BackColor = System.Drawing.Color.White
        Me.lblRemainingTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblRemainingTime.Location = New System.Drawing.Point(108, 128)
        Me.lblRemainingTime.Name = "lblRemainingTime"
        Me.lblRemainingTime.Size = New System.Drawing.Size(55, 15)
        Me.lblRemainingTime.TabIndex = 9
        Me.lblRemainingTime.Text = "00:00:00"
        '
        'lblCorecMode
        '
        Me.lblCorecMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorecMode.Location = New System.Drawing.Point(245, 3)
        Me.lblCorecMode.Name = "lblCorecMode"
        Me.lblCorecMode.Size = New System.Drawing.Size(63, 19)
        Me.lblCorecMode.TabIndex = 14
        '
        'lblRemainTimeLabel
        '
        Me.lblRemainTimeLabel.AutoSize = True
        Me.lblRemainTimeLabel.BackColor = System.Drawing.Color.White
        Me.lblRemainTimeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRemainTimeLabel.Location = New System.Drawing.Point(2, 129)
        Me.lblRemainTimeLabel.Name = "lblRemainTimeLabel"
        Me.lblRemainTimeLabel.Size = New System.Drawing.Size(101, 13)
        Me.lblRemainTimeLabel.TabIndex = 7
        Me.lblRemainTimeLabel.Text = "Remaining Time:"
        '
        'lblElapsedTime
        '
        Me.lblElapsedTime.AutoSize = True
        Me.lblElapsedTime.BackColor = System.Drawing.Color.White
        Me.lblElapsedTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblElapsedTime.Location = New System.Drawing.Point(108, 112)
        Me.lblElapsedTime.Name = "lblElapsedTime"
        Me.lblElapsedTime.Size = New System.Drawing.Size(55, 15)
        Me.lblElapsedTime.TabIndex = 8
        Me.lblElapsedTime.Text = "00:00:00"
        '
        'lblParameterName
        '
        Me.lblParameterName.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.lblParameterName.Location = New System.Drawing.Point(6, 44)
        Me.lblParameterName.Name = "lblParameterName"
        Me.lblParameterName.Size = New System.Drawing.Size(221, 31)
        Me.lblParameterName.TabIndex = 0
        Me.lblParameterName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCorrectionMode
        '
        Me.lblCorrectionMode.AutoSize = True
        Me.lblCorrectionMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorrectionMode.Location = New System.Drawing.Point(160, 3)
        Me.lblCorrectionMode.Name = "lblCorrectionMode"
        Me.lblCorrectionMode.Size = New System.Drawing.Size(104, 13)
        Me.lblCorrectionMode.TabIndex = 13
        Me.lblCorrectionMode.Text = "Correction Mode:"
        '
        'lblElapsedTimeLabel
        '
        Me.lblElapsedTimeLabel.AutoSize = True
        Me.lblElapsedTimeLabel.BackColor = System.Drawing.Color.White
        Me.lblElapsedTimeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblElapsedTimeLabel.Location = New System.Drawing.Point(2, 112)
        Me.lblElapsedTimeLabel.Name = "lblElapsedTimeLabel"
        Me.lblElapsedTimeLabel.Size = New System.Drawing.Size(87, 13)
        Me.lblElapsedTimeLabel.TabIndex = 6
        Me.lblElapsedTimeLabel.Text = "Elapsed Time:"
        '
        'lblAutoZero
        '
        Me.lblAutoZero.AutoSize = True
        Me.lblAutoZero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoZero.Location = New System.Drawing.Point(108, 26)
        Me.lblAutoZero.Name = "lblAutoZero"
        Me.lblAutoZero.Size = New System.Drawing.Size(25, 13)
        Me.lblAutoZero.TabIndex = 10
        Me.lblAutoZero.Text = "ON"
        '
        'lblAutoZerolabel
        '
        Me.lblAutoZerolabel.AutoSize = True
        Me.lblAutoZerolabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoZerolabel.Location = New System.Drawing.Point(0, 26)
        Me.lblAutoZerolabel.Name = "lblAutoZerolabel"
        Me.lblAutoZerolabel.Size = New System.Drawing.Size(67, 13)
        Me.lblAutoZerolabel.TabIndex = 9
        Me.lblAutoZerolabel.Text = "Auto Zero:"
        '
        'lblFlowPortSelected
        '
        Me.lblFlowPortSelected.AutoSize = True
        Me.lblFlowPortSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlowPortSelected.Location = New System.Drawing.Point(108, 3)
        Me.lblFlowPortSelected.Name = "lblFlowPortSelected"
        Me.lblFlowPortSelected.Size = New System.Drawing.Size(30, 13)
        Me.lblFlowPortSelected.TabIndex = 8
        Me.lblFlowPortSelected.Text = "Low"
        '
        'lblFlowPort
        '
        Me.lblFlowPort.AutoSize = True
        Me.lblFlowPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlowPort.Location = New System.Drawing.Point(0, 3)
        Me.lblFlowPort.Name = "lblFlowPort"
        Me.lblFlowPort.Size = New System.Drawing.Size(109, 13)
        Me.lblFlowPort.TabIndex = 6
        Me.lblFlowPort.Text = "Flow Port/Sensor:"
        '
        'lblMaxValue
        '
        Me.lblMaxValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxValue.Location = New System.Drawing.Point(108, 97)
        Me.lblMaxValue.Name = "lblMaxValue"
        Me.lblMaxValue.Size = New System.Drawing.Size(55, 15)
        Me.lblMaxValue.TabIndex = 4
        Me.lblMaxValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMaximumValue
        '
        Me.lblMaximumValue.AutoSize = True
        Me.lblMaximumValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaximumValue.Location = New System.Drawing.Point(2, 95)
        Me.lblMaximumValue.Name = "lblMaximumValue"
        Me.lblMaximumValue.Size = New System.Drawing.Size(98, 13)
        Me.lblMaximumValue.TabIndex = 3
        Me.lblMaximumValue.Text = "Maximum Value:"
        Me.lblMaximumValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMinValue
        '
        Me.lblMinValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinValue.Location = New System.Drawing.Point(108, 82)
        Me.lblMinValue.Name = "lblMinValue"
        Me.lblMinValue.Size = New System.Drawing.Size(55, 15)
        Me.lblMinValue.TabIndex = 2
        Me.lblMinValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMinimumValue
        '
        Me.lblMinimumValue.AutoSize = True
        Me.lblMinimumValue.BackColor = System.Drawing.Color.White
        Me.lblMinimumValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinimumValue.Location = New System.Drawing.Point(2, 78)
        Me.lblMinimumValue.Name = "lblMinimumValue"
        Me.lblMinimumValue.Size = New System.Drawing.Size(95, 13)
        Me.lblMinimumValue.TabIndex = 1
        Me.lblMinimumValue.Text = "Minimum Value:"
        Me.lblMinimumValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbTestDesc)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PnlStatus)
        Me.SplitContainer1.Size = New System.Drawing.Size(467, 150)
        Me.SplitContainer1.SplitterDistance = 155
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 17
        '
        'tbTestDesc
        '
        Me.tbTestDesc.BackColor = System.Drawing.Color.White
        Me.tbTestDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbTestDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbTestDesc.Location = New System.Drawing.Point(0, 0)
        Me.tbTestDesc.Name = "tbTestDesc"
        Me.tbTestDesc.ReadOnly = True
        Me.tbTestDesc.Size = New System.Drawing.Size(155, 150)
        Me.tbTestDesc.TabIndex = 0
        Me.tbTestDesc.Text = ""
        '
        'tlpMinMax
        '
        Me.tlpMinMax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tlpMinMax.ColumnCount = 2
        Me.tlpMinMax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMinMax.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpMinMax.Controls.Add(Me.btnExpandCollapse, 1, 0)
        Me.tlpMinMax.Controls.Add(Me.SplitContainer1, 0, 0)
        Me.tlpMinMax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMinMax.Location = New System.Drawing.Point(0, 0)
        Me.tlpMinMax.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMinMax.Name = "tlpMinMax"
        Me.tlpMinMax.RowCount = 1
        Me.tlpMinMax.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMinMax.Size = New System.Drawing.Size(485, 150)
        Me.tlpMinMax.TabIndex = 16
        '
        'btnExpandCollapse
        '
        Me.btnExpandCollapse.Image = My.Resources.Resources.Expand1
        Me.btnExpandCollapse.Location = New System.Drawing.Point(470, 3)
        Me.btnExpandCollapse.Name = "btnExpandCollapse"
        Me.btnExpandCollapse.Size = New System.Drawing.Size(12, 40)
        Me.btnExpandCollapse.TabIndex = 18
        Me.btnExpandCollapse.UseVisualStyleBackColor = True
        '
        'MinMAxAvgView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Controls.Add(Me.tlpMinMax)
        Me.Name = "MinMAxAvgView"
        Me.Size = New System.Drawing.Size(485, 150)
        Me.PnlStatus.ResumeLayout(False)
        Me.PnlStatus.PerformLayout()
        CType(Me.pbHelpCorrUnit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.tlpMinMax.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlStatus As System.Windows.Forms.Panel
    Friend WithEvents lblCorrectionMode As System.Windows.Forms.Label
    Friend WithEvents lblAutoZero As System.Windows.Forms.Label
    Friend WithEvents lblAutoZerolabel As System.Windows.Forms.Label
    Friend WithEvents lblFlowPortSelected As System.Windows.Forms.Label
    Friend WithEvents lblFlowPort As System.Windows.Forms.Label
    Friend WithEvents lblRemainingTime As System.Windows.Forms.Label
    Friend WithEvents lblElapsedTime As System.Windows.Forms.Label
    Friend WithEvents lblRemainTimeLabel As System.Windows.Forms.Label
    Friend WithEvents lblElapsedTimeLabel As System.Windows.Forms.Label
    Friend WithEvents lblMaxValue As System.Windows.Forms.Label
    Friend WithEvents lblMaximumValue As System.Windows.Forms.Label
    Friend WithEvents lblMinValue As System.Windows.Forms.Label
    Friend WithEvents lblMinimumValue As System.Windows.Forms.Label
    Friend WithEvents lblParameterName As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents tlpMinMax As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tbTestDesc As System.Windows.Forms.RichTextBox
    Friend WithEvents lblCorecMode As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnExpandCollapse As System.Windows.Forms.Button
    Friend WithEvents lblEndPressureLabel As System.Windows.Forms.Label
    Friend WithEvents lblStartPressureLabel As System.Windows.Forms.Label
    Friend WithEvents lblEndPressure As System.Windows.Forms.Label
    Friend WithEvents lblStartPressure As System.Windows.Forms.Label
    Friend WithEvents pbHelpCorrUnit As System.Windows.Forms.PictureBox

End Class

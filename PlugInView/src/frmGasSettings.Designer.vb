<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGasSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGasSettings))
        Me.gbExpiratoryGasSettings = New System.Windows.Forms.GroupBox
        Me.lblExpiratoryHumidityUnit = New System.Windows.Forms.Label
        Me.nudExpiratoryRelativeHumidity = New System.Windows.Forms.NumericUpDown
        Me.lblExpiratoryRelativeHumidity = New System.Windows.Forms.Label
        Me.lblExpiratoryTemperatureUnit = New System.Windows.Forms.Label
        Me.lblExpiratoryTemperature = New System.Windows.Forms.Label
        Me.nudExpiratoryTemperature = New System.Windows.Forms.NumericUpDown
        Me.gbInspiratoryGasSettings = New System.Windows.Forms.GroupBox
        Me.lblInspiratoryUnit = New System.Windows.Forms.Label
        Me.nudInspiratoryRelativeHumidity = New System.Windows.Forms.NumericUpDown
        Me.lblInspiratoryTempUnit = New System.Windows.Forms.Label
        Me.nudInspiratoryTemperature = New System.Windows.Forms.NumericUpDown
        Me.lblInspiratoryHumidity = New System.Windows.Forms.Label
        Me.lblInspiratoryTemperature = New System.Windows.Forms.Label
        Me.btn_Ok = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.gbVTPlusMobile = New System.Windows.Forms.GroupBox
        Me.CorrectionModeViewControl = New PlugInView.CorrectionModeView
        Me.gbVT305 = New System.Windows.Forms.GroupBox
        Me.lblVT305RelativeHumidity = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudVT305RelativeHumidity = New System.Windows.Forms.NumericUpDown
        Me.lblVT305GasSettingsText = New System.Windows.Forms.Label
        Me.gbExpiratoryGasSettings.SuspendLayout()
        CType(Me.nudExpiratoryRelativeHumidity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbInspiratoryGasSettings.SuspendLayout()
        CType(Me.nudInspiratoryRelativeHumidity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbVTPlusMobile.SuspendLayout()
        Me.gbVT305.SuspendLayout()
        CType(Me.nudVT305RelativeHumidity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbExpiratoryGasSettings
        '
        Me.gbExpiratoryGasSettings.Controls.Add(Me.lblExpiratoryHumidityUnit)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.nudExpiratoryRelativeHumidity)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.lblExpiratoryRelativeHumidity)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.lblExpiratoryTemperatureUnit)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.lblExpiratoryTemperature)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.nudExpiratoryTemperature)
        Me.gbExpiratoryGasSettings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbExpiratoryGasSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbExpiratoryGasSettings.Location = New System.Drawing.Point(6, 43)
        Me.gbExpiratoryGasSettings.Name = "gbExpiratoryGasSettings"
        Me.gbExpiratoryGasSettings.Size = New System.Drawing.Size(239, 79)
        Me.gbExpiratoryGasSettings.TabIndex = 38
        Me.gbExpiratoryGasSettings.TabStop = False
        Me.gbExpiratoryGasSettings.Text = "Expiratory Gas Settings"
        '
        'lblExpiratoryHumidityUnit
        '
        Me.lblExpiratoryHumidityUnit.AutoSize = True
        Me.lblExpiratoryHumidityUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryHumidityUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExpiratoryHumidityUnit.Location = New System.Drawing.Point(200, 53)
        Me.lblExpiratoryHumidityUnit.Name = "lblExpiratoryHumidityUnit"
        Me.lblExpiratoryHumidityUnit.Size = New System.Drawing.Size(15, 13)
        Me.lblExpiratoryHumidityUnit.TabIndex = 42
        Me.lblExpiratoryHumidityUnit.Text = "%"
        '
        'nudExpiratoryRelativeHumidity
        '
        Me.nudExpiratoryRelativeHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryRelativeHumidity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudExpiratoryRelativeHumidity.Location = New System.Drawing.Point(130, 48)
        Me.nudExpiratoryRelativeHumidity.Name = "nudExpiratoryRelativeHumidity"
        Me.nudExpiratoryRelativeHumidity.Size = New System.Drawing.Size(65, 20)
        Me.nudExpiratoryRelativeHumidity.TabIndex = 41
        Me.nudExpiratoryRelativeHumidity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblExpiratoryRelativeHumidity
        '
        Me.lblExpiratoryRelativeHumidity.AutoSize = True
        Me.lblExpiratoryRelativeHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryRelativeHumidity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExpiratoryRelativeHumidity.Location = New System.Drawing.Point(6, 52)
        Me.lblExpiratoryRelativeHumidity.Name = "lblExpiratoryRelativeHumidity"
        Me.lblExpiratoryRelativeHumidity.Size = New System.Drawing.Size(89, 13)
        Me.lblExpiratoryRelativeHumidity.TabIndex = 40
        Me.lblExpiratoryRelativeHumidity.Text = "Relative Humidity"
        '
        'lblExpiratoryTemperatureUnit
        '
        Me.lblExpiratoryTemperatureUnit.AutoSize = True
        Me.lblExpiratoryTemperatureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryTemperatureUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExpiratoryTemperatureUnit.Location = New System.Drawing.Point(199, 23)
        Me.lblExpiratoryTemperatureUnit.Name = "lblExpiratoryTemperatureUnit"
        Me.lblExpiratoryTemperatureUnit.Size = New System.Drawing.Size(18, 13)
        Me.lblExpiratoryTemperatureUnit.TabIndex = 36
        Me.lblExpiratoryTemperatureUnit.Text = "°C"
        '
        'lblExpiratoryTemperature
        '
        Me.lblExpiratoryTemperature.AutoSize = True
        Me.lblExpiratoryTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryTemperature.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExpiratoryTemperature.Location = New System.Drawing.Point(6, 23)
        Me.lblExpiratoryTemperature.Name = "lblExpiratoryTemperature"
        Me.lblExpiratoryTemperature.Size = New System.Drawing.Size(67, 13)
        Me.lblExpiratoryTemperature.TabIndex = 34
        Me.lblExpiratoryTemperature.Text = "Temperature"
        '
        'nudExpiratoryTemperature
        '
        Me.nudExpiratoryTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryTemperature.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudExpiratoryTemperature.Location = New System.Drawing.Point(130, 19)
        Me.nudExpiratoryTemperature.Maximum = New Decimal(New Integer() {52, 0, 0, 0})
        Me.nudExpiratoryTemperature.Name = "nudExpiratoryTemperature"
        Me.nudExpiratoryTemperature.Size = New System.Drawing.Size(65, 20)
        Me.nudExpiratoryTemperature.TabIndex = 35
        Me.nudExpiratoryTemperature.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gbInspiratoryGasSettings
        '
        Me.gbInspiratoryGasSettings.Controls.Add(Me.lblInspiratoryUnit)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.nudInspiratoryRelativeHumidity)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.lblInspiratoryTempUnit)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.nudInspiratoryTemperature)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.lblInspiratoryHumidity)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.lblInspiratoryTemperature)
        Me.gbInspiratoryGasSettings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbInspiratoryGasSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbInspiratoryGasSettings.Location = New System.Drawing.Point(250, 43)
        Me.gbInspiratoryGasSettings.Name = "gbInspiratoryGasSettings"
        Me.gbInspiratoryGasSettings.Size = New System.Drawing.Size(240, 79)
        Me.gbInspiratoryGasSettings.TabIndex = 37
        Me.gbInspiratoryGasSettings.TabStop = False
        Me.gbInspiratoryGasSettings.Text = "Inspiratory Gas Settings"
        '
        'lblInspiratoryUnit
        '
        Me.lblInspiratoryUnit.AutoSize = True
        Me.lblInspiratoryUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInspiratoryUnit.Location = New System.Drawing.Point(193, 52)
        Me.lblInspiratoryUnit.Name = "lblInspiratoryUnit"
        Me.lblInspiratoryUnit.Size = New System.Drawing.Size(15, 13)
        Me.lblInspiratoryUnit.TabIndex = 11
        Me.lblInspiratoryUnit.Text = "%"
        '
        'nudInspiratoryRelativeHumidity
        '
        Me.nudInspiratoryRelativeHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryRelativeHumidity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudInspiratoryRelativeHumidity.Location = New System.Drawing.Point(122, 48)
        Me.nudInspiratoryRelativeHumidity.Name = "nudInspiratoryRelativeHumidity"
        Me.nudInspiratoryRelativeHumidity.Size = New System.Drawing.Size(65, 20)
        Me.nudInspiratoryRelativeHumidity.TabIndex = 8
        Me.nudInspiratoryRelativeHumidity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInspiratoryTempUnit
        '
        Me.lblInspiratoryTempUnit.AutoSize = True
        Me.lblInspiratoryTempUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryTempUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInspiratoryTempUnit.Location = New System.Drawing.Point(191, 22)
        Me.lblInspiratoryTempUnit.Name = "lblInspiratoryTempUnit"
        Me.lblInspiratoryTempUnit.Size = New System.Drawing.Size(18, 13)
        Me.lblInspiratoryTempUnit.TabIndex = 5
        Me.lblInspiratoryTempUnit.Text = "°C"
        '
        'nudInspiratoryTemperature
        '
        Me.nudInspiratoryTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryTemperature.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudInspiratoryTemperature.Location = New System.Drawing.Point(122, 19)
        Me.nudInspiratoryTemperature.Maximum = New Decimal(New Integer() {52, 0, 0, 0})
        Me.nudInspiratoryTemperature.Name = "nudInspiratoryTemperature"
        Me.nudInspiratoryTemperature.Size = New System.Drawing.Size(65, 20)
        Me.nudInspiratoryTemperature.TabIndex = 4
        Me.nudInspiratoryTemperature.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInspiratoryHumidity
        '
        Me.lblInspiratoryHumidity.AutoSize = True
        Me.lblInspiratoryHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryHumidity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInspiratoryHumidity.Location = New System.Drawing.Point(9, 52)
        Me.lblInspiratoryHumidity.Name = "lblInspiratoryHumidity"
        Me.lblInspiratoryHumidity.Size = New System.Drawing.Size(89, 13)
        Me.lblInspiratoryHumidity.TabIndex = 3
        Me.lblInspiratoryHumidity.Text = "Relative Humidity"
        '
        'lblInspiratoryTemperature
        '
        Me.lblInspiratoryTemperature.AutoSize = True
        Me.lblInspiratoryTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryTemperature.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInspiratoryTemperature.Location = New System.Drawing.Point(9, 23)
        Me.lblInspiratoryTemperature.Name = "lblInspiratoryTemperature"
        Me.lblInspiratoryTemperature.Size = New System.Drawing.Size(67, 13)
        Me.lblInspiratoryTemperature.TabIndex = 0
        Me.lblInspiratoryTemperature.Text = "Temperature"
        '
        'btn_Ok
        '
        Me.btn_Ok.Location = New System.Drawing.Point(345, 224)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(75, 23)
        Me.btn_Ok.TabIndex = 39
        Me.btn_Ok.Text = "OK"
        Me.btn_Ok.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Cancel.Location = New System.Drawing.Point(426, 224)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_Cancel.TabIndex = 40
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'gbVTPlusMobile
        '
        Me.gbVTPlusMobile.Controls.Add(Me.gbExpiratoryGasSettings)
        Me.gbVTPlusMobile.Controls.Add(Me.gbInspiratoryGasSettings)
        Me.gbVTPlusMobile.Controls.Add(Me.CorrectionModeViewControl)
        Me.gbVTPlusMobile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbVTPlusMobile.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbVTPlusMobile.Location = New System.Drawing.Point(5, 1)
        Me.gbVTPlusMobile.Name = "gbVTPlusMobile"
        Me.gbVTPlusMobile.Size = New System.Drawing.Size(496, 136)
        Me.gbVTPlusMobile.TabIndex = 42
        Me.gbVTPlusMobile.TabStop = False
        Me.gbVTPlusMobile.Text = "VT Plus/Mobile"
        '
        'CorrectionModeViewControl
        '
        Me.CorrectionModeViewControl.VTPlusMobileCorrectionModeCombo = CType(resources.GetObject("CorrectionModeViewControl.CorrectionModeCombo"), System.Collections.Generic.KeyValuePair(Of Integer, String))
        Me.CorrectionModeViewControl.VTPlusMobileCorrectionModeSelectedIndex = -1
        Me.CorrectionModeViewControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CorrectionModeViewControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CorrectionModeViewControl.Initialize = False
        Me.CorrectionModeViewControl.Location = New System.Drawing.Point(136, 11)
        Me.CorrectionModeViewControl.Name = "CorrectionModeViewControl"
        Me.CorrectionModeViewControl.PreferenceObject = Nothing
        Me.CorrectionModeViewControl.PreferenceView = Nothing
        Me.CorrectionModeViewControl.Size = New System.Drawing.Size(202, 31)
        Me.CorrectionModeViewControl.TabIndex = 41
        '
        'gbVT305
        '
        Me.gbVT305.Controls.Add(Me.lblVT305RelativeHumidity)
        Me.gbVT305.Controls.Add(Me.Label2)
        Me.gbVT305.Controls.Add(Me.nudVT305RelativeHumidity)
        Me.gbVT305.Controls.Add(Me.lblVT305GasSettingsText)
        Me.gbVT305.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbVT305.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbVT305.Location = New System.Drawing.Point(5, 137)
        Me.gbVT305.Name = "gbVT305"
        Me.gbVT305.Size = New System.Drawing.Size(496, 78)
        Me.gbVT305.TabIndex = 43
        Me.gbVT305.TabStop = False
        Me.gbVT305.Text = "VT 305"
        '
        'lblVT305RelativeHumidity
        '
        Me.lblVT305RelativeHumidity.AutoSize = True
        Me.lblVT305RelativeHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVT305RelativeHumidity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVT305RelativeHumidity.Location = New System.Drawing.Point(12, 52)
        Me.lblVT305RelativeHumidity.Name = "lblVT305RelativeHumidity"
        Me.lblVT305RelativeHumidity.Size = New System.Drawing.Size(89, 13)
        Me.lblVT305RelativeHumidity.TabIndex = 3
        Me.lblVT305RelativeHumidity.Text = "Relative Humidity"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(206, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "%"
        '
        'nudVT305RelativeHumidity
        '
        Me.nudVT305RelativeHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudVT305RelativeHumidity.Location = New System.Drawing.Point(136, 50)
        Me.nudVT305RelativeHumidity.Name = "nudVT305RelativeHumidity"
        Me.nudVT305RelativeHumidity.Size = New System.Drawing.Size(65, 20)
        Me.nudVT305RelativeHumidity.TabIndex = 1
        Me.nudVT305RelativeHumidity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblVT305GasSettingsText
        '
        Me.lblVT305GasSettingsText.AutoSize = True
        Me.lblVT305GasSettingsText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVT305GasSettingsText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVT305GasSettingsText.Location = New System.Drawing.Point(12, 19)
        Me.lblVT305GasSettingsText.Name = "lblVT305GasSettingsText"
        Me.lblVT305GasSettingsText.Size = New System.Drawing.Size(512, 17)
        Me.lblVT305GasSettingsText.TabIndex = 0
        Me.lblVT305GasSettingsText.Text = "Correction Mode/Std can be seen or selected on VT305 device" & vbCrLf & "from its settings m" & _
            "enu or config tool"
        Me.lblVT305GasSettingsText.UseCompatibleTextRendering = True
        '
        'frmGasSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 253)
        Me.ControlBox = False
        Me.Controls.Add(Me.gbVT305)
        Me.Controls.Add(Me.gbVTPlusMobile)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Ok)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmGasSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gas Settings"
        Me.gbExpiratoryGasSettings.ResumeLayout(False)
        Me.gbExpiratoryGasSettings.PerformLayout()
        CType(Me.nudExpiratoryRelativeHumidity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbInspiratoryGasSettings.ResumeLayout(False)
        Me.gbInspiratoryGasSettings.PerformLayout()
        CType(Me.nudInspiratoryRelativeHumidity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVTPlusMobile.ResumeLayout(False)
        Me.gbVT305.ResumeLayout(False)
        Me.gbVT305.PerformLayout()
        CType(Me.nudVT305RelativeHumidity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbExpiratoryGasSettings As System.Windows.Forms.GroupBox
    Friend WithEvents lblExpiratoryHumidityUnit As System.Windows.Forms.Label
    Friend WithEvents nudExpiratoryRelativeHumidity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblExpiratoryRelativeHumidity As System.Windows.Forms.Label
    Friend WithEvents lblExpiratoryTemperatureUnit As System.Windows.Forms.Label
    Friend WithEvents lblExpiratoryTemperature As System.Windows.Forms.Label
    Friend WithEvents nudExpiratoryTemperature As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbInspiratoryGasSettings As System.Windows.Forms.GroupBox
    Friend WithEvents lblInspiratoryUnit As System.Windows.Forms.Label
    Friend WithEvents nudInspiratoryRelativeHumidity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInspiratoryTempUnit As System.Windows.Forms.Label
    Friend WithEvents nudInspiratoryTemperature As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInspiratoryHumidity As System.Windows.Forms.Label
    Friend WithEvents lblInspiratoryTemperature As System.Windows.Forms.Label
    Friend WithEvents btn_Ok As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents CorrectionModeViewControl As PlugInView.CorrectionModeView
    Friend WithEvents gbVTPlusMobile As System.Windows.Forms.GroupBox
    Friend WithEvents gbVT305 As System.Windows.Forms.GroupBox
    Friend WithEvents lblVT305RelativeHumidity As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudVT305RelativeHumidity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblVT305GasSettingsText As System.Windows.Forms.Label
End Class

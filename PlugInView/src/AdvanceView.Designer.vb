<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdvanceView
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
        Me.btnGasCalculator = New System.Windows.Forms.Button
        Me.gbExpiratoryGasSettings = New System.Windows.Forms.GroupBox
        Me.lblExpiratoryHumidityUnit = New System.Windows.Forms.Label
        Me.nudExpiratoryRelativeHumidity = New System.Windows.Forms.NumericUpDown
        Me.lblExpiratoryRelativeHumidity = New System.Windows.Forms.Label
        Me.lblExpiratoryMolecularUnit = New System.Windows.Forms.Label
        Me.txtExpiratoryMolecularWeight = New System.Windows.Forms.TextBox
        Me.lblExpiratoryMolecularWeight = New System.Windows.Forms.Label
        Me.lblExpiratoryViscosityUnit = New System.Windows.Forms.Label
        Me.lblExpiratoryTemperatureUnit = New System.Windows.Forms.Label
        Me.txtExpiratoryViscosity = New System.Windows.Forms.TextBox
        Me.lblExpiratoryViscosity = New System.Windows.Forms.Label
        Me.lblExpiratoryTemperature = New System.Windows.Forms.Label
        Me.nudExpiratoryTemperature = New System.Windows.Forms.NumericUpDown
        Me.gbInspiratoryGasSettings = New System.Windows.Forms.GroupBox
        Me.txtInspiratoryViscosity = New System.Windows.Forms.TextBox
        Me.lblInspiratoryUnit = New System.Windows.Forms.Label
        Me.lblInspiratoryMolecularUnit = New System.Windows.Forms.Label
        Me.lblInspiratoryViscosityUnit = New System.Windows.Forms.Label
        Me.nudInspiratoryRelativeHumidity = New System.Windows.Forms.NumericUpDown
        Me.txtInspiratoryMolecularWeight = New System.Windows.Forms.TextBox
        Me.lblInspiratoryTempUnit = New System.Windows.Forms.Label
        Me.nudInspiratoryTemperature = New System.Windows.Forms.NumericUpDown
        Me.lblInspiratoryHumidity = New System.Windows.Forms.Label
        Me.lblInspiratoryMolecularWeight = New System.Windows.Forms.Label
        Me.lblInspiratoryViscosity = New System.Windows.Forms.Label
        Me.lblInspiratoryTemperature = New System.Windows.Forms.Label
        Me.gbExpiratoryGasSettings.SuspendLayout()
        CType(Me.nudExpiratoryRelativeHumidity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbInspiratoryGasSettings.SuspendLayout()
        CType(Me.nudInspiratoryRelativeHumidity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnGasCalculator
        '
        Me.btnGasCalculator.AutoSize = True
        Me.btnGasCalculator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGasCalculator.Location = New System.Drawing.Point(174, 194)
        Me.btnGasCalculator.Name = "btnGasCalculator"
        Me.btnGasCalculator.Size = New System.Drawing.Size(125, 23)
        Me.btnGasCalculator.TabIndex = 37
        Me.btnGasCalculator.Text = "Gas Calculator"
        Me.btnGasCalculator.UseVisualStyleBackColor = True
        '
        'gbExpiratoryGasSettings
        '
        Me.gbExpiratoryGasSettings.Controls.Add(Me.lblExpiratoryHumidityUnit)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.nudExpiratoryRelativeHumidity)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.lblExpiratoryRelativeHumidity)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.lblExpiratoryMolecularUnit)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.txtExpiratoryMolecularWeight)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.lblExpiratoryMolecularWeight)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.lblExpiratoryViscosityUnit)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.lblExpiratoryTemperatureUnit)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.txtExpiratoryViscosity)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.lblExpiratoryViscosity)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.lblExpiratoryTemperature)
        Me.gbExpiratoryGasSettings.Controls.Add(Me.nudExpiratoryTemperature)
        Me.gbExpiratoryGasSettings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbExpiratoryGasSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbExpiratoryGasSettings.Location = New System.Drawing.Point(231, 14)
        Me.gbExpiratoryGasSettings.Name = "gbExpiratoryGasSettings"
        Me.gbExpiratoryGasSettings.Size = New System.Drawing.Size(222, 166)
        Me.gbExpiratoryGasSettings.TabIndex = 36
        Me.gbExpiratoryGasSettings.TabStop = False
        Me.gbExpiratoryGasSettings.Text = "Expiratory Gas Settings"
        '
        'lblExpiratoryHumidityUnit
        '
        Me.lblExpiratoryHumidityUnit.AutoSize = True
        Me.lblExpiratoryHumidityUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryHumidityUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExpiratoryHumidityUnit.Location = New System.Drawing.Point(174, 141)
        Me.lblExpiratoryHumidityUnit.Name = "lblExpiratoryHumidityUnit"
        Me.lblExpiratoryHumidityUnit.Size = New System.Drawing.Size(15, 13)
        Me.lblExpiratoryHumidityUnit.TabIndex = 42
        Me.lblExpiratoryHumidityUnit.Text = "%"
        '
        'nudExpiratoryRelativeHumidity
        '
        Me.nudExpiratoryRelativeHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryRelativeHumidity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudExpiratoryRelativeHumidity.Location = New System.Drawing.Point(104, 137)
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
        Me.lblExpiratoryRelativeHumidity.Location = New System.Drawing.Point(6, 141)
        Me.lblExpiratoryRelativeHumidity.Name = "lblExpiratoryRelativeHumidity"
        Me.lblExpiratoryRelativeHumidity.Size = New System.Drawing.Size(89, 13)
        Me.lblExpiratoryRelativeHumidity.TabIndex = 40
        Me.lblExpiratoryRelativeHumidity.Text = "Relative Humidity"
        '
        'lblExpiratoryMolecularUnit
        '
        Me.lblExpiratoryMolecularUnit.AutoSize = True
        Me.lblExpiratoryMolecularUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryMolecularUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExpiratoryMolecularUnit.Location = New System.Drawing.Point(172, 100)
        Me.lblExpiratoryMolecularUnit.Name = "lblExpiratoryMolecularUnit"
        Me.lblExpiratoryMolecularUnit.Size = New System.Drawing.Size(40, 13)
        Me.lblExpiratoryMolecularUnit.TabIndex = 39
        Me.lblExpiratoryMolecularUnit.Text = "g/mole"
        '
        'txtExpiratoryMolecularWeight
        '
        Me.txtExpiratoryMolecularWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpiratoryMolecularWeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtExpiratoryMolecularWeight.Location = New System.Drawing.Point(104, 98)
        Me.txtExpiratoryMolecularWeight.Name = "txtExpiratoryMolecularWeight"
        Me.txtExpiratoryMolecularWeight.Size = New System.Drawing.Size(65, 20)
        Me.txtExpiratoryMolecularWeight.TabIndex = 38
        Me.txtExpiratoryMolecularWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblExpiratoryMolecularWeight
        '
        Me.lblExpiratoryMolecularWeight.AutoSize = True
        Me.lblExpiratoryMolecularWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryMolecularWeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExpiratoryMolecularWeight.Location = New System.Drawing.Point(6, 102)
        Me.lblExpiratoryMolecularWeight.Name = "lblExpiratoryMolecularWeight"
        Me.lblExpiratoryMolecularWeight.Size = New System.Drawing.Size(90, 13)
        Me.lblExpiratoryMolecularWeight.TabIndex = 37
        Me.lblExpiratoryMolecularWeight.Text = "Molecular Weight"
        '
        'lblExpiratoryViscosityUnit
        '
        Me.lblExpiratoryViscosityUnit.AutoSize = True
        Me.lblExpiratoryViscosityUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryViscosityUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExpiratoryViscosityUnit.Location = New System.Drawing.Point(174, 62)
        Me.lblExpiratoryViscosityUnit.Name = "lblExpiratoryViscosityUnit"
        Me.lblExpiratoryViscosityUnit.Size = New System.Drawing.Size(20, 13)
        Me.lblExpiratoryViscosityUnit.TabIndex = 36
        Me.lblExpiratoryViscosityUnit.Text = "µP"
        '
        'lblExpiratoryTemperatureUnit
        '
        Me.lblExpiratoryTemperatureUnit.AutoSize = True
        Me.lblExpiratoryTemperatureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryTemperatureUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExpiratoryTemperatureUnit.Location = New System.Drawing.Point(174, 23)
        Me.lblExpiratoryTemperatureUnit.Name = "lblExpiratoryTemperatureUnit"
        Me.lblExpiratoryTemperatureUnit.Size = New System.Drawing.Size(18, 13)
        Me.lblExpiratoryTemperatureUnit.TabIndex = 36
        Me.lblExpiratoryTemperatureUnit.Text = "°C"
        '
        'txtExpiratoryViscosity
        '
        Me.txtExpiratoryViscosity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpiratoryViscosity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtExpiratoryViscosity.Location = New System.Drawing.Point(104, 59)
        Me.txtExpiratoryViscosity.Name = "txtExpiratoryViscosity"
        Me.txtExpiratoryViscosity.Size = New System.Drawing.Size(65, 20)
        Me.txtExpiratoryViscosity.TabIndex = 35
        Me.txtExpiratoryViscosity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblExpiratoryViscosity
        '
        Me.lblExpiratoryViscosity.AutoSize = True
        Me.lblExpiratoryViscosity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryViscosity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExpiratoryViscosity.Location = New System.Drawing.Point(6, 63)
        Me.lblExpiratoryViscosity.Name = "lblExpiratoryViscosity"
        Me.lblExpiratoryViscosity.Size = New System.Drawing.Size(48, 13)
        Me.lblExpiratoryViscosity.TabIndex = 34
        Me.lblExpiratoryViscosity.Text = "Viscosity"
        '
        'lblExpiratoryTemperature
        '
        Me.lblExpiratoryTemperature.AutoSize = True
        Me.lblExpiratoryTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryTemperature.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExpiratoryTemperature.Location = New System.Drawing.Point(6, 24)
        Me.lblExpiratoryTemperature.Name = "lblExpiratoryTemperature"
        Me.lblExpiratoryTemperature.Size = New System.Drawing.Size(67, 13)
        Me.lblExpiratoryTemperature.TabIndex = 34
        Me.lblExpiratoryTemperature.Text = "Temperature"
        '
        'nudExpiratoryTemperature
        '
        Me.nudExpiratoryTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryTemperature.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudExpiratoryTemperature.Location = New System.Drawing.Point(104, 20)
        Me.nudExpiratoryTemperature.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudExpiratoryTemperature.Name = "nudExpiratoryTemperature"
        Me.nudExpiratoryTemperature.Size = New System.Drawing.Size(65, 20)
        Me.nudExpiratoryTemperature.TabIndex = 35
        Me.nudExpiratoryTemperature.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gbInspiratoryGasSettings
        '
        Me.gbInspiratoryGasSettings.Controls.Add(Me.txtInspiratoryViscosity)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.lblInspiratoryUnit)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.lblInspiratoryMolecularUnit)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.lblInspiratoryViscosityUnit)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.nudInspiratoryRelativeHumidity)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.txtInspiratoryMolecularWeight)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.lblInspiratoryTempUnit)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.nudInspiratoryTemperature)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.lblInspiratoryHumidity)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.lblInspiratoryMolecularWeight)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.lblInspiratoryViscosity)
        Me.gbInspiratoryGasSettings.Controls.Add(Me.lblInspiratoryTemperature)
        Me.gbInspiratoryGasSettings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbInspiratoryGasSettings.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbInspiratoryGasSettings.Location = New System.Drawing.Point(7, 14)
        Me.gbInspiratoryGasSettings.Name = "gbInspiratoryGasSettings"
        Me.gbInspiratoryGasSettings.Size = New System.Drawing.Size(222, 166)
        Me.gbInspiratoryGasSettings.TabIndex = 35
        Me.gbInspiratoryGasSettings.TabStop = False
        Me.gbInspiratoryGasSettings.Text = "Inspiratory Gas Settings"
        '
        'txtInspiratoryViscosity
        '
        Me.txtInspiratoryViscosity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInspiratoryViscosity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInspiratoryViscosity.Location = New System.Drawing.Point(104, 59)
        Me.txtInspiratoryViscosity.Name = "txtInspiratoryViscosity"
        Me.txtInspiratoryViscosity.Size = New System.Drawing.Size(65, 20)
        Me.txtInspiratoryViscosity.TabIndex = 12
        Me.txtInspiratoryViscosity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInspiratoryUnit
        '
        Me.lblInspiratoryUnit.AutoSize = True
        Me.lblInspiratoryUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInspiratoryUnit.Location = New System.Drawing.Point(173, 140)
        Me.lblInspiratoryUnit.Name = "lblInspiratoryUnit"
        Me.lblInspiratoryUnit.Size = New System.Drawing.Size(15, 13)
        Me.lblInspiratoryUnit.TabIndex = 11
        Me.lblInspiratoryUnit.Text = "%"
        '
        'lblInspiratoryMolecularUnit
        '
        Me.lblInspiratoryMolecularUnit.AutoSize = True
        Me.lblInspiratoryMolecularUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryMolecularUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInspiratoryMolecularUnit.Location = New System.Drawing.Point(172, 101)
        Me.lblInspiratoryMolecularUnit.Name = "lblInspiratoryMolecularUnit"
        Me.lblInspiratoryMolecularUnit.Size = New System.Drawing.Size(40, 13)
        Me.lblInspiratoryMolecularUnit.TabIndex = 10
        Me.lblInspiratoryMolecularUnit.Text = "g/mole"
        '
        'lblInspiratoryViscosityUnit
        '
        Me.lblInspiratoryViscosityUnit.AutoSize = True
        Me.lblInspiratoryViscosityUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryViscosityUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInspiratoryViscosityUnit.Location = New System.Drawing.Point(172, 62)
        Me.lblInspiratoryViscosityUnit.Name = "lblInspiratoryViscosityUnit"
        Me.lblInspiratoryViscosityUnit.Size = New System.Drawing.Size(20, 13)
        Me.lblInspiratoryViscosityUnit.TabIndex = 9
        Me.lblInspiratoryViscosityUnit.Text = "µP"
        '
        'nudInspiratoryRelativeHumidity
        '
        Me.nudInspiratoryRelativeHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryRelativeHumidity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudInspiratoryRelativeHumidity.Location = New System.Drawing.Point(104, 137)
        Me.nudInspiratoryRelativeHumidity.Name = "nudInspiratoryRelativeHumidity"
        Me.nudInspiratoryRelativeHumidity.Size = New System.Drawing.Size(65, 20)
        Me.nudInspiratoryRelativeHumidity.TabIndex = 8
        Me.nudInspiratoryRelativeHumidity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtInspiratoryMolecularWeight
        '
        Me.txtInspiratoryMolecularWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInspiratoryMolecularWeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInspiratoryMolecularWeight.Location = New System.Drawing.Point(104, 98)
        Me.txtInspiratoryMolecularWeight.Name = "txtInspiratoryMolecularWeight"
        Me.txtInspiratoryMolecularWeight.Size = New System.Drawing.Size(65, 20)
        Me.txtInspiratoryMolecularWeight.TabIndex = 7
        Me.txtInspiratoryMolecularWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInspiratoryTempUnit
        '
        Me.lblInspiratoryTempUnit.AutoSize = True
        Me.lblInspiratoryTempUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryTempUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInspiratoryTempUnit.Location = New System.Drawing.Point(173, 24)
        Me.lblInspiratoryTempUnit.Name = "lblInspiratoryTempUnit"
        Me.lblInspiratoryTempUnit.Size = New System.Drawing.Size(18, 13)
        Me.lblInspiratoryTempUnit.TabIndex = 5
        Me.lblInspiratoryTempUnit.Text = "°C"
        '
        'nudInspiratoryTemperature
        '
        Me.nudInspiratoryTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryTemperature.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudInspiratoryTemperature.Location = New System.Drawing.Point(104, 20)
        Me.nudInspiratoryTemperature.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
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
        Me.lblInspiratoryHumidity.Location = New System.Drawing.Point(5, 141)
        Me.lblInspiratoryHumidity.Name = "lblInspiratoryHumidity"
        Me.lblInspiratoryHumidity.Size = New System.Drawing.Size(89, 13)
        Me.lblInspiratoryHumidity.TabIndex = 3
        Me.lblInspiratoryHumidity.Text = "Relative Humidity"
        '
        'lblInspiratoryMolecularWeight
        '
        Me.lblInspiratoryMolecularWeight.AutoSize = True
        Me.lblInspiratoryMolecularWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryMolecularWeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInspiratoryMolecularWeight.Location = New System.Drawing.Point(5, 102)
        Me.lblInspiratoryMolecularWeight.Name = "lblInspiratoryMolecularWeight"
        Me.lblInspiratoryMolecularWeight.Size = New System.Drawing.Size(90, 13)
        Me.lblInspiratoryMolecularWeight.TabIndex = 2
        Me.lblInspiratoryMolecularWeight.Text = "Molecular Weight"
        '
        'lblInspiratoryViscosity
        '
        Me.lblInspiratoryViscosity.AutoSize = True
        Me.lblInspiratoryViscosity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryViscosity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInspiratoryViscosity.Location = New System.Drawing.Point(5, 63)
        Me.lblInspiratoryViscosity.Name = "lblInspiratoryViscosity"
        Me.lblInspiratoryViscosity.Size = New System.Drawing.Size(48, 13)
        Me.lblInspiratoryViscosity.TabIndex = 1
        Me.lblInspiratoryViscosity.Text = "Viscosity"
        '
        'lblInspiratoryTemperature
        '
        Me.lblInspiratoryTemperature.AutoSize = True
        Me.lblInspiratoryTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryTemperature.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInspiratoryTemperature.Location = New System.Drawing.Point(5, 24)
        Me.lblInspiratoryTemperature.Name = "lblInspiratoryTemperature"
        Me.lblInspiratoryTemperature.Size = New System.Drawing.Size(67, 13)
        Me.lblInspiratoryTemperature.TabIndex = 0
        Me.lblInspiratoryTemperature.Text = "Temperature"
        '
        'AdvanceView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnGasCalculator)
        Me.Controls.Add(Me.gbExpiratoryGasSettings)
        Me.Controls.Add(Me.gbInspiratoryGasSettings)
        Me.Name = "AdvanceView"
        Me.Size = New System.Drawing.Size(466, 220)
        Me.gbExpiratoryGasSettings.ResumeLayout(False)
        Me.gbExpiratoryGasSettings.PerformLayout()
        CType(Me.nudExpiratoryRelativeHumidity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbInspiratoryGasSettings.ResumeLayout(False)
        Me.gbInspiratoryGasSettings.PerformLayout()
        CType(Me.nudInspiratoryRelativeHumidity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnGasCalculator As System.Windows.Forms.Button
    Friend WithEvents gbExpiratoryGasSettings As System.Windows.Forms.GroupBox
    Friend WithEvents lblExpiratoryHumidityUnit As System.Windows.Forms.Label
    Friend WithEvents nudExpiratoryRelativeHumidity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblExpiratoryRelativeHumidity As System.Windows.Forms.Label
    Friend WithEvents lblExpiratoryMolecularUnit As System.Windows.Forms.Label
    Friend WithEvents txtExpiratoryMolecularWeight As System.Windows.Forms.TextBox
    Friend WithEvents lblExpiratoryMolecularWeight As System.Windows.Forms.Label
    Friend WithEvents lblExpiratoryViscosityUnit As System.Windows.Forms.Label
    Friend WithEvents lblExpiratoryTemperatureUnit As System.Windows.Forms.Label
    Friend WithEvents txtExpiratoryViscosity As System.Windows.Forms.TextBox
    Friend WithEvents lblExpiratoryViscosity As System.Windows.Forms.Label
    Friend WithEvents lblExpiratoryTemperature As System.Windows.Forms.Label
    Friend WithEvents nudExpiratoryTemperature As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbInspiratoryGasSettings As System.Windows.Forms.GroupBox
    Friend WithEvents lblInspiratoryUnit As System.Windows.Forms.Label
    Friend WithEvents lblInspiratoryMolecularUnit As System.Windows.Forms.Label
    Friend WithEvents lblInspiratoryViscosityUnit As System.Windows.Forms.Label
    Friend WithEvents nudInspiratoryRelativeHumidity As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtInspiratoryMolecularWeight As System.Windows.Forms.TextBox
    Friend WithEvents lblInspiratoryTempUnit As System.Windows.Forms.Label
    Friend WithEvents nudInspiratoryTemperature As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInspiratoryHumidity As System.Windows.Forms.Label
    Friend WithEvents lblInspiratoryMolecularWeight As System.Windows.Forms.Label
    Friend WithEvents lblInspiratoryViscosity As System.Windows.Forms.Label
    Friend WithEvents lblInspiratoryTemperature As System.Windows.Forms.Label
    Friend WithEvents txtInspiratoryViscosity As System.Windows.Forms.TextBox

End Class

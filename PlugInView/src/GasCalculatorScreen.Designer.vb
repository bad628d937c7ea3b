Partial Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tbGasCalculator = New System.Windows.Forms.TabControl
        Me.tpCalculator = New System.Windows.Forms.TabPage
        Me.btnEditBlendGas = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lblTemperature = New System.Windows.Forms.Label
        Me.lblExpiratoryViscosityUnit = New System.Windows.Forms.Label
        Me.lblViscosity = New System.Windows.Forms.Label
        Me.lblMoleWeight = New System.Windows.Forms.Label
        Me.lblExpiratoryMolecularUnit = New System.Windows.Forms.Label
        Me.lblHumidity = New System.Windows.Forms.Label
        Me.nudInspiratoryTemperature = New System.Windows.Forms.NumericUpDown
        Me.lblInspriratoryMolecualrUnit = New System.Windows.Forms.Label
        Me.txtExpiratoryMolecularWeight = New System.Windows.Forms.TextBox
        Me.lblInspiratoryHumidityUnit = New System.Windows.Forms.Label
        Me.txtExpiratoryViscosity = New System.Windows.Forms.TextBox
        Me.lblInspiratoryTemperatureUnit = New System.Windows.Forms.Label
        Me.nudExpiratoryTemperature = New System.Windows.Forms.NumericUpDown
        Me.nudExpiratoryHumidity = New System.Windows.Forms.NumericUpDown
        Me.lblInspiratoryViscosityUnit = New System.Windows.Forms.Label
        Me.lblExpiratoryHumidityUnit = New System.Windows.Forms.Label
        Me.nudInspiratoryHumidity = New System.Windows.Forms.NumericUpDown
        Me.lblExpiratoryTemperatureUnit = New System.Windows.Forms.Label
        Me.txtInspiratoryViscosity = New System.Windows.Forms.TextBox
        Me.txtInspiratoryMolecularWeight = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlBalanceGases = New System.Windows.Forms.Panel
        Me.lblExpPercent = New System.Windows.Forms.Label
        Me.lblInspPercent = New System.Windows.Forms.Label
        Me.nudExpiratoryCustom10 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryCustom10 = New System.Windows.Forms.NumericUpDown
        Me.rdoCustom10 = New System.Windows.Forms.RadioButton
        Me.nudExpiratoryCustom9 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryCustom9 = New System.Windows.Forms.NumericUpDown
        Me.rdoCustom9 = New System.Windows.Forms.RadioButton
        Me.nudExpiratoryCustom8 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryCustom8 = New System.Windows.Forms.NumericUpDown
        Me.rdoCustom8 = New System.Windows.Forms.RadioButton
        Me.nudExpiratoryCustom7 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryCustom7 = New System.Windows.Forms.NumericUpDown
        Me.rdoCustom7 = New System.Windows.Forms.RadioButton
        Me.nudExpiratoryCustom6 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryCustom6 = New System.Windows.Forms.NumericUpDown
        Me.rdoCustom6 = New System.Windows.Forms.RadioButton
        Me.nudExpiratoryCustom5 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryCustom5 = New System.Windows.Forms.NumericUpDown
        Me.rdoCustom5 = New System.Windows.Forms.RadioButton
        Me.nudExpiratoryCustom4 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryCustom4 = New System.Windows.Forms.NumericUpDown
        Me.rdoCustom4 = New System.Windows.Forms.RadioButton
        Me.nudExpiratoryCustom2 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryCustom2 = New System.Windows.Forms.NumericUpDown
        Me.rdoCustom2 = New System.Windows.Forms.RadioButton
        Me.nudExpiratoryCustom3 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryCustom3 = New System.Windows.Forms.NumericUpDown
        Me.rdoCustom3 = New System.Windows.Forms.RadioButton
        Me.nudExpiratoryCustom1 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryCustom1 = New System.Windows.Forms.NumericUpDown
        Me.rdoCustom1 = New System.Windows.Forms.RadioButton
        Me.nudExpiratoryN2O = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryN2O = New System.Windows.Forms.NumericUpDown
        Me.nudExpiratoryHe = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryHe = New System.Windows.Forms.NumericUpDown
        Me.nudExpiratoryCO2 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryCO2 = New System.Windows.Forms.NumericUpDown
        Me.nudExpiratoryO2 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryO2 = New System.Windows.Forms.NumericUpDown
        Me.nudExpiratoryN2 = New System.Windows.Forms.NumericUpDown
        Me.nudInspiratoryN2 = New System.Windows.Forms.NumericUpDown
        Me.rdoN2O = New System.Windows.Forms.RadioButton
        Me.rdoHe = New System.Windows.Forms.RadioButton
        Me.rdoCO2 = New System.Windows.Forms.RadioButton
        Me.rdoO2 = New System.Windows.Forms.RadioButton
        Me.rdoN2 = New System.Windows.Forms.RadioButton
        Me.lblBalanceGas = New System.Windows.Forms.Label
        Me.lblExpiratory = New System.Windows.Forms.Label
        Me.lblInspiratory = New System.Windows.Forms.Label
        Me.cboBlendGas = New System.Windows.Forms.ComboBox
        Me.lblBlendGas = New System.Windows.Forms.Label
        Me.tpCustomGases = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.gbUserGas5 = New System.Windows.Forms.GroupBox
        Me.lblViscosityInterceptUserGas5 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUserGas5 = New System.Windows.Forms.Label
        Me.lblMolecularWeightUserGas5 = New System.Windows.Forms.Label
        Me.btnUserGas5 = New System.Windows.Forms.Button
        Me.lblViscosityInterceptUnitUserGas5 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUnitUserGas5 = New System.Windows.Forms.Label
        Me.lblMolecularUnitUserGas5 = New System.Windows.Forms.Label
        Me.nudViscosityInterceptUserGas5 = New System.Windows.Forms.NumericUpDown
        Me.nudViscosityCoEfficientUserGas5 = New System.Windows.Forms.NumericUpDown
        Me.nudMolecularWeightUserGas5 = New System.Windows.Forms.NumericUpDown
        Me.CboSelectGasUserGas5 = New System.Windows.Forms.ComboBox
        Me.lblSelectGasUserGas5 = New System.Windows.Forms.Label
        Me.gbUserGas10 = New System.Windows.Forms.GroupBox
        Me.lblSelectGasUserGas10 = New System.Windows.Forms.Label
        Me.btnUserGas10 = New System.Windows.Forms.Button
        Me.nudMolecularWeightUserGas10 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUnitUserGas10 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUnitUserGas10 = New System.Windows.Forms.Label
        Me.lblMolecularUnitUserGas10 = New System.Windows.Forms.Label
        Me.nudViscosityInterceptUserGas10 = New System.Windows.Forms.NumericUpDown
        Me.nudViscosityCoEfficientUserGas10 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUserGas10 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUserGas10 = New System.Windows.Forms.Label
        Me.lblMolecularWeightUserGas10 = New System.Windows.Forms.Label
        Me.CboSelectGasUserGas10 = New System.Windows.Forms.ComboBox
        Me.gbUserGas9 = New System.Windows.Forms.GroupBox
        Me.btnUserGas9 = New System.Windows.Forms.Button
        Me.lblSelectGasUserGas9 = New System.Windows.Forms.Label
        Me.nudMolecularWeightUserGas9 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUnitUserGas9 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUnitUserGas9 = New System.Windows.Forms.Label
        Me.lblMolecularUnitUserGas9 = New System.Windows.Forms.Label
        Me.nudViscosityInterceptUserGas9 = New System.Windows.Forms.NumericUpDown
        Me.nudViscosityCoEfficientUserGas9 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUserGas9 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUserGas9 = New System.Windows.Forms.Label
        Me.lblMolecularWeightUserGas9 = New System.Windows.Forms.Label
        Me.CboSelectGasUserGas9 = New System.Windows.Forms.ComboBox
        Me.gbUserGas8 = New System.Windows.Forms.GroupBox
        Me.lblSelectGasUserGas8 = New System.Windows.Forms.Label
        Me.btnUserGas8 = New System.Windows.Forms.Button
        Me.nudMolecularWeightUserGas8 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUnitUserGas8 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUnitUserGas8 = New System.Windows.Forms.Label
        Me.lblMolecularUnitUserGas8 = New System.Windows.Forms.Label
        Me.nudViscosityInterceptUserGas8 = New System.Windows.Forms.NumericUpDown
        Me.nudViscosityCoEfficientUserGas8 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUserGas8 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUserGas8 = New System.Windows.Forms.Label
        Me.lblMolecularWeightUserGas8 = New System.Windows.Forms.Label
        Me.CboSelectGasUserGas8 = New System.Windows.Forms.ComboBox
        Me.gbUserGas7 = New System.Windows.Forms.GroupBox
        Me.lblSelectGasUserGas7 = New System.Windows.Forms.Label
        Me.btnUserGas7 = New System.Windows.Forms.Button
        Me.nudMolecularWeightUserGas7 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUnitUserGas7 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUnitUserGas7 = New System.Windows.Forms.Label
        Me.lblMolecularUnitUserGas7 = New System.Windows.Forms.Label
        Me.nudViscosityInterceptUserGas7 = New System.Windows.Forms.NumericUpDown
        Me.nudViscosityCoEfficientUserGas7 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUserGas7 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUserGas7 = New System.Windows.Forms.Label
        Me.lblMolecularWeightUserGas7 = New System.Windows.Forms.Label
        Me.CboSelectGasUserGas7 = New System.Windows.Forms.ComboBox
        Me.gbUserGas6 = New System.Windows.Forms.GroupBox
        Me.lblSelectGasUserGas6 = New System.Windows.Forms.Label
        Me.btnUserGas6 = New System.Windows.Forms.Button
        Me.nudMolecularWeightUserGas6 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUnitUserGas6 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUnitUserGas6 = New System.Windows.Forms.Label
        Me.lblMolecularUnitUserGas6 = New System.Windows.Forms.Label
        Me.nudViscosityInterceptUserGas6 = New System.Windows.Forms.NumericUpDown
        Me.nudViscosityCoEfficientUserGas6 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUserGas6 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUserGas6 = New System.Windows.Forms.Label
        Me.lblMolecularWeightUserGas6 = New System.Windows.Forms.Label
        Me.CboSelectGasUserGas6 = New System.Windows.Forms.ComboBox
        Me.gbUserGas4 = New System.Windows.Forms.GroupBox
        Me.lblSelectGasUserGas4 = New System.Windows.Forms.Label
        Me.btnUserGas4 = New System.Windows.Forms.Button
        Me.lblViscosityInterceptUnitUserGas4 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUnitUserGas4 = New System.Windows.Forms.Label
        Me.lblMolecularUnitUserGas4 = New System.Windows.Forms.Label
        Me.nudViscosityInterceptUserGas4 = New System.Windows.Forms.NumericUpDown
        Me.nudViscosityCoEfficientUserGas4 = New System.Windows.Forms.NumericUpDown
        Me.nudMolecularWeightUserGas4 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUserGas4 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUserGas4 = New System.Windows.Forms.Label
        Me.lblMolecularWeightUserGas4 = New System.Windows.Forms.Label
        Me.CboSelectGasUserGas4 = New System.Windows.Forms.ComboBox
        Me.gbUserGas3 = New System.Windows.Forms.GroupBox
        Me.lblSelectGasUserGas3 = New System.Windows.Forms.Label
        Me.btnUserGas3 = New System.Windows.Forms.Button
        Me.lblViscosityInterceptUnitUserGas3 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUnitUserGas3 = New System.Windows.Forms.Label
        Me.lblMolecularUnitUserGas3 = New System.Windows.Forms.Label
        Me.nudViscosityInterceptUserGas3 = New System.Windows.Forms.NumericUpDown
        Me.nudViscosityCoEfficientUserGas3 = New System.Windows.Forms.NumericUpDown
        Me.nudMolecularWeightUserGas3 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUserGas3 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUserGas3 = New System.Windows.Forms.Label
        Me.lblMolecularWeightUserGas3 = New System.Windows.Forms.Label
        Me.CboSelectGasUserGas3 = New System.Windows.Forms.ComboBox
        Me.gbUserGas2 = New System.Windows.Forms.GroupBox
        Me.lblViscositycoefficientUnitUserGas2 = New System.Windows.Forms.Label
        Me.lblMolecularUnitUserGas2 = New System.Windows.Forms.Label
        Me.lblViscosityInterceptUserGas2 = New System.Windows.Forms.Label
        Me.lblViscosityInterceptUnitUserGas2 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUserGas2 = New System.Windows.Forms.Label
        Me.nudMolecularWeightUserGas2 = New System.Windows.Forms.NumericUpDown
        Me.lblMolecularWeightUserGas2 = New System.Windows.Forms.Label
        Me.lblSelectGasUserGas2 = New System.Windows.Forms.Label
        Me.nudViscosityCoEfficientUserGas2 = New System.Windows.Forms.NumericUpDown
        Me.nudViscosityInterceptUserGas2 = New System.Windows.Forms.NumericUpDown
        Me.CboSelectGasUserGas2 = New System.Windows.Forms.ComboBox
        Me.btnUserGas2 = New System.Windows.Forms.Button
        Me.gbUserGas1 = New System.Windows.Forms.GroupBox
        Me.btnUserGas1 = New System.Windows.Forms.Button
        Me.lblViscosityInterceptUnitUserGas1 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUnitUserGas1 = New System.Windows.Forms.Label
        Me.lblMolecularUnitUserGas1 = New System.Windows.Forms.Label
        Me.nudViscosityInterceptUserGas1 = New System.Windows.Forms.NumericUpDown
        Me.nudViscosityCoEfficientUserGas1 = New System.Windows.Forms.NumericUpDown
        Me.nudMolecularWeightUserGas1 = New System.Windows.Forms.NumericUpDown
        Me.lblViscosityInterceptUserGas1 = New System.Windows.Forms.Label
        Me.lblViscositycoefficientUserGas1 = New System.Windows.Forms.Label
        Me.lblMolecularWeightUserGas1 = New System.Windows.Forms.Label
        Me.CboSelectGasUserGas1 = New System.Windows.Forms.ComboBox
        Me.lblSelectGasUserGas1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lnklblAdd6 = New System.Windows.Forms.LinkLabel
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbGasCalculator.SuspendLayout()
        Me.tpCalculator.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.nudInspiratoryTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryHumidity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryHumidity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlBalanceGases.SuspendLayout()
        CType(Me.nudExpiratoryCustom10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryCustom10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryCustom9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryCustom9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryCustom8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryCustom8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryCustom7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryCustom7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryCustom6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryCustom6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryCustom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryCustom5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryCustom4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryCustom4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryCustom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryCustom2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryCustom3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryCustom3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryCustom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryCustom1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryN2O, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryN2O, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryHe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryHe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryCO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryCO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExpiratoryN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInspiratoryN2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpCustomGases.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbUserGas5.SuspendLayout()
        CType(Me.nudViscosityInterceptUserGas5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityCoEfficientUserGas5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMolecularWeightUserGas5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUserGas10.SuspendLayout()
        CType(Me.nudMolecularWeightUserGas10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityInterceptUserGas10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityCoEfficientUserGas10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUserGas9.SuspendLayout()
        CType(Me.nudMolecularWeightUserGas9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityInterceptUserGas9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityCoEfficientUserGas9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUserGas8.SuspendLayout()
        CType(Me.nudMolecularWeightUserGas8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityInterceptUserGas8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityCoEfficientUserGas8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUserGas7.SuspendLayout()
        CType(Me.nudMolecularWeightUserGas7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityInterceptUserGas7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityCoEfficientUserGas7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUserGas6.SuspendLayout()
        CType(Me.nudMolecularWeightUserGas6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityInterceptUserGas6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityCoEfficientUserGas6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUserGas4.SuspendLayout()
        CType(Me.nudViscosityInterceptUserGas4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityCoEfficientUserGas4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMolecularWeightUserGas4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUserGas3.SuspendLayout()
        CType(Me.nudViscosityInterceptUserGas3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityCoEfficientUserGas3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMolecularWeightUserGas3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUserGas2.SuspendLayout()
        CType(Me.nudMolecularWeightUserGas2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityCoEfficientUserGas2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityInterceptUserGas2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUserGas1.SuspendLayout()
        CType(Me.nudViscosityInterceptUserGas1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudViscosityCoEfficientUserGas1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMolecularWeightUserGas1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'tbGasCalculator
        Me.tbGasCalculator.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.tbGasCalculator.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tbGasCalculator.Controls.Add(Me.tpCalculator)
        Me.tbGasCalculator.Controls.Add(Me.tpCustomGases)
        Me.tbGasCalculator.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tbGasCalculator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGasCalculator.Location = New System.Drawing.Point(12, 12)
        Me.tbGasCalculator.Name = "tbGasCalculator"
        Me.tbGasCalculator.SelectedIndex = 0
        Me.tbGasCalculator.Size = New System.Drawing.Size(369, 527)
        Me.tbGasCalculator.TabIndex = 0
        'tpCalculator
        Me.tpCalculator.AllowDrop = True
        Me.tpCalculator.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tpCalculator.Controls.Add(Me.btnEditBlendGas)
        Me.tpCalculator.Controls.Add(Me.Panel5)
        Me.tpCalculator.Controls.Add(Me.Panel3)
        Me.tpCalculator.Controls.Add(Me.Panel1)
        Me.tpCalculator.Controls.Add(Me.cboBlendGas)
        Me.tpCalculator.Controls.Add(Me.lblBlendGas)
        Me.tpCalculator.Location = New System.Drawing.Point(4, 4)
        Me.tpCalculator.Name = "tpCalculator"
        Me.tpCalculator.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCalculator.Size = New System.Drawing.Size(361, 501)
        Me.tpCalculator.TabIndex = 0
        Me.tpCalculator.Text = "Calculator"
        'btnEditBlendGas
        Me.btnEditBlendGas.Location = New System.Drawing.Point(293, 469)
        Me.btnEditBlendGas.Name = "btnEditBlendGas"
        Me.btnEditBlendGas.Size = New System.Drawing.Size(57, 23)
        Me.btnEditBlendGas.TabIndex = 3
        Me.btnEditBlendGas.Text = "Edit"
        Me.btnEditBlendGas.UseVisualStyleBackColor = True
        'Panel5
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.lblTemperature)
        Me.Panel5.Controls.Add(Me.lblExpiratoryViscosityUnit)
        Me.Panel5.Controls.Add(Me.lblViscosity)
        Me.Panel5.Controls.Add(Me.lblMoleWeight)
        Me.Panel5.Controls.Add(Me.lblExpiratoryMolecularUnit)
        Me.Panel5.Controls.Add(Me.lblHumidity)
        Me.Panel5.Controls.Add(Me.nudInspiratoryTemperature)
        Me.Panel5.Controls.Add(Me.lblInspriratoryMolecualrUnit)
        Me.Panel5.Controls.Add(Me.txtExpiratoryMolecularWeight)
        Me.Panel5.Controls.Add(Me.lblInspiratoryHumidityUnit)
        Me.Panel5.Controls.Add(Me.txtExpiratoryViscosity)
        Me.Panel5.Controls.Add(Me.lblInspiratoryTemperatureUnit)
        Me.Panel5.Controls.Add(Me.nudExpiratoryTemperature)
        Me.Panel5.Controls.Add(Me.nudExpiratoryHumidity)
        Me.Panel5.Controls.Add(Me.lblInspiratoryViscosityUnit)
        Me.Panel5.Controls.Add(Me.lblExpiratoryHumidityUnit)
        Me.Panel5.Controls.Add(Me.nudInspiratoryHumidity)
        Me.Panel5.Controls.Add(Me.lblExpiratoryTemperatureUnit)
        Me.Panel5.Controls.Add(Me.txtInspiratoryViscosity)
        Me.Panel5.Controls.Add(Me.txtInspiratoryMolecularWeight)
        Me.Panel5.Location = New System.Drawing.Point(13, 305)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(340, 158)
        Me.Panel5.TabIndex = 0
        Me.Panel5.Tag = "Summary"
        'lblTemperature
        Me.lblTemperature.AutoSize = True
        Me.lblTemperature.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemperature.Location = New System.Drawing.Point(26, 24)
        Me.lblTemperature.Name = "lblTemperature"
        Me.lblTemperature.Size = New System.Drawing.Size(67, 13)
        Me.lblTemperature.TabIndex = 0
        Me.lblTemperature.Text = "Temperature"
        'lblExpiratoryViscosityUnit
        Me.lblExpiratoryViscosityUnit.AutoSize = True
        Me.lblExpiratoryViscosityUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryViscosityUnit.Location = New System.Drawing.Point(293, 83)
        Me.lblExpiratoryViscosityUnit.Name = "lblExpiratoryViscosityUnit"
        Me.lblExpiratoryViscosityUnit.Size = New System.Drawing.Size(20, 13)
        Me.lblExpiratoryViscosityUnit.TabIndex = 14
        Me.lblExpiratoryViscosityUnit.Text = "µP"
        'lblViscosity
        Me.lblViscosity.AutoSize = True
        Me.lblViscosity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosity.Location = New System.Drawing.Point(26, 84)
        Me.lblViscosity.Name = "lblViscosity"
        Me.lblViscosity.Size = New System.Drawing.Size(48, 13)
        Me.lblViscosity.TabIndex = 10
        Me.lblViscosity.Text = "Viscosity"
        'lblMoleWeight
        Me.lblMoleWeight.AutoSize = True
        Me.lblMoleWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoleWeight.Location = New System.Drawing.Point(26, 114)
        Me.lblMoleWeight.Name = "lblMoleWeight"
        Me.lblMoleWeight.Size = New System.Drawing.Size(90, 13)
        Me.lblMoleWeight.TabIndex = 15
        Me.lblMoleWeight.Text = "Molecular Weight"
        'lblExpiratoryMolecularUnit
        Me.lblExpiratoryMolecularUnit.AutoSize = True
        Me.lblExpiratoryMolecularUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryMolecularUnit.Location = New System.Drawing.Point(293, 113)
        Me.lblExpiratoryMolecularUnit.Name = "lblExpiratoryMolecularUnit"
        Me.lblExpiratoryMolecularUnit.Size = New System.Drawing.Size(40, 13)
        Me.lblExpiratoryMolecularUnit.TabIndex = 19
        Me.lblExpiratoryMolecularUnit.Text = "g/mole"
        'lblHumidity
        Me.lblHumidity.AutoSize = True
        Me.lblHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHumidity.Location = New System.Drawing.Point(26, 54)
        Me.lblHumidity.Name = "lblHumidity"
        Me.lblHumidity.Size = New System.Drawing.Size(47, 13)
        Me.lblHumidity.TabIndex = 5
        Me.lblHumidity.Text = "Humidity"
        'nudInspiratoryTemperature
        Me.nudInspiratoryTemperature.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryTemperature.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.nudInspiratoryTemperature.Location = New System.Drawing.Point(136, 20)
        Me.nudInspiratoryTemperature.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudInspiratoryTemperature.Name = "nudInspiratoryTemperature"
        Me.nudInspiratoryTemperature.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryTemperature.TabIndex = 1
        'lblInspriratoryMolecualrUnit
        Me.lblInspriratoryMolecualrUnit.AutoSize = True
        Me.lblInspriratoryMolecualrUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspriratoryMolecualrUnit.Location = New System.Drawing.Point(191, 112)
        Me.lblInspriratoryMolecualrUnit.Name = "lblInspriratoryMolecualrUnit"
        Me.lblInspriratoryMolecualrUnit.Size = New System.Drawing.Size(40, 13)
        Me.lblInspriratoryMolecualrUnit.TabIndex = 17
        Me.lblInspriratoryMolecualrUnit.Text = "g/mole" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        'txtExpiratoryMolecularWeight
        Me.txtExpiratoryMolecularWeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpiratoryMolecularWeight.Location = New System.Drawing.Point(237, 110)
        Me.txtExpiratoryMolecularWeight.Name = "txtExpiratoryMolecularWeight"
        Me.txtExpiratoryMolecularWeight.ReadOnly = True
        Me.txtExpiratoryMolecularWeight.Size = New System.Drawing.Size(55, 20)
        Me.txtExpiratoryMolecularWeight.TabIndex = 18
        'lblInspiratoryHumidityUnit
        Me.lblInspiratoryHumidityUnit.AutoSize = True
        Me.lblInspiratoryHumidityUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryHumidityUnit.Location = New System.Drawing.Point(193, 54)
        Me.lblInspiratoryHumidityUnit.Name = "lblInspiratoryHumidityUnit"
        Me.lblInspiratoryHumidityUnit.Size = New System.Drawing.Size(15, 13)
        Me.lblInspiratoryHumidityUnit.TabIndex = 7
        Me.lblInspiratoryHumidityUnit.Text = "%"
        'txtExpiratoryViscosity
        Me.txtExpiratoryViscosity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpiratoryViscosity.Location = New System.Drawing.Point(237, 80)
        Me.txtExpiratoryViscosity.Name = "txtExpiratoryViscosity"
        Me.txtExpiratoryViscosity.ReadOnly = True
        Me.txtExpiratoryViscosity.Size = New System.Drawing.Size(55, 20)
        Me.txtExpiratoryViscosity.TabIndex = 13
        'lblInspiratoryTemperatureUnit
        Me.lblInspiratoryTemperatureUnit.AutoSize = True
        Me.lblInspiratoryTemperatureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryTemperatureUnit.Location = New System.Drawing.Point(193, 24)
        Me.lblInspiratoryTemperatureUnit.Name = "lblInspiratoryTemperatureUnit"
        Me.lblInspiratoryTemperatureUnit.Size = New System.Drawing.Size(18, 13)
        Me.lblInspiratoryTemperatureUnit.TabIndex = 2
        Me.lblInspiratoryTemperatureUnit.Text = "°C"
        'nudExpiratoryTemperature
        Me.nudExpiratoryTemperature.Location = New System.Drawing.Point(237, 20)
        Me.nudExpiratoryTemperature.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudExpiratoryTemperature.Name = "nudExpiratoryTemperature"
        Me.nudExpiratoryTemperature.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryTemperature.TabIndex = 3
        'nudExpiratoryHumidity
        Me.nudExpiratoryHumidity.Location = New System.Drawing.Point(237, 50)
        Me.nudExpiratoryHumidity.Name = "nudExpiratoryHumidity"
        Me.nudExpiratoryHumidity.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryHumidity.TabIndex = 8
        'lblInspiratoryViscosityUnit
        Me.lblInspiratoryViscosityUnit.AutoSize = True
        Me.lblInspiratoryViscosityUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratoryViscosityUnit.Location = New System.Drawing.Point(193, 83)
        Me.lblInspiratoryViscosityUnit.Name = "lblInspiratoryViscosityUnit"
        Me.lblInspiratoryViscosityUnit.Size = New System.Drawing.Size(20, 13)
        Me.lblInspiratoryViscosityUnit.TabIndex = 12
        Me.lblInspiratoryViscosityUnit.Text = "µP"
        'lblExpiratoryHumidityUnit
        Me.lblExpiratoryHumidityUnit.AutoSize = True
        Me.lblExpiratoryHumidityUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryHumidityUnit.Location = New System.Drawing.Point(293, 54)
        Me.lblExpiratoryHumidityUnit.Name = "lblExpiratoryHumidityUnit"
        Me.lblExpiratoryHumidityUnit.Size = New System.Drawing.Size(15, 13)
        Me.lblExpiratoryHumidityUnit.TabIndex = 9
        Me.lblExpiratoryHumidityUnit.Text = "%"
        'nudInspiratoryHumidity
        Me.nudInspiratoryHumidity.Location = New System.Drawing.Point(136, 50)
        Me.nudInspiratoryHumidity.Name = "nudInspiratoryHumidity"
        Me.nudInspiratoryHumidity.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryHumidity.TabIndex = 6
        'lblExpiratoryTemperatureUnit
        Me.lblExpiratoryTemperatureUnit.AutoSize = True
        Me.lblExpiratoryTemperatureUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratoryTemperatureUnit.Location = New System.Drawing.Point(293, 24)
        Me.lblExpiratoryTemperatureUnit.Name = "lblExpiratoryTemperatureUnit"
        Me.lblExpiratoryTemperatureUnit.Size = New System.Drawing.Size(18, 13)
        Me.lblExpiratoryTemperatureUnit.TabIndex = 4
        Me.lblExpiratoryTemperatureUnit.Text = "°C"
        'txtInspiratoryViscosity
        Me.txtInspiratoryViscosity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInspiratoryViscosity.Location = New System.Drawing.Point(136, 80)
        Me.txtInspiratoryViscosity.Name = "txtInspiratoryViscosity"
        Me.txtInspiratoryViscosity.ReadOnly = True
        Me.txtInspiratoryViscosity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInspiratoryViscosity.Size = New System.Drawing.Size(55, 20)
        Me.txtInspiratoryViscosity.TabIndex = 11
        'txtInspiratoryMolecularWeight
        Me.txtInspiratoryMolecularWeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInspiratoryMolecularWeight.Location = New System.Drawing.Point(136, 110)
        Me.txtInspiratoryMolecularWeight.Name = "txtInspiratoryMolecularWeight"
        Me.txtInspiratoryMolecularWeight.ReadOnly = True
        Me.txtInspiratoryMolecularWeight.Size = New System.Drawing.Size(55, 20)
        Me.txtInspiratoryMolecularWeight.TabIndex = 16
        'Panel3
        Me.Panel3.Location = New System.Drawing.Point(10, 302)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(340, 153)
        Me.Panel3.TabIndex = 105
        'Panel1
        Me.Panel1.Controls.Add(Me.pnlBalanceGases)
        Me.Panel1.Location = New System.Drawing.Point(7, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(346, 290)
        Me.Panel1.TabIndex = 104
        'pnlBalanceGases
        Me.pnlBalanceGases.AutoScroll = True
        Me.pnlBalanceGases.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBalanceGases.Controls.Add(Me.lblExpPercent)
        Me.pnlBalanceGases.Controls.Add(Me.lblInspPercent)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryCustom10)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryCustom10)
        Me.pnlBalanceGases.Controls.Add(Me.rdoCustom10)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryCustom9)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryCustom9)
        Me.pnlBalanceGases.Controls.Add(Me.rdoCustom9)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryCustom8)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryCustom8)
        Me.pnlBalanceGases.Controls.Add(Me.rdoCustom8)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryCustom7)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryCustom7)
        Me.pnlBalanceGases.Controls.Add(Me.rdoCustom7)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryCustom6)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryCustom6)
        Me.pnlBalanceGases.Controls.Add(Me.rdoCustom6)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryCustom5)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryCustom5)
        Me.pnlBalanceGases.Controls.Add(Me.rdoCustom5)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryCustom4)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryCustom4)
        Me.pnlBalanceGases.Controls.Add(Me.rdoCustom4)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryCustom2)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryCustom2)
        Me.pnlBalanceGases.Controls.Add(Me.rdoCustom2)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryCustom3)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryCustom3)
        Me.pnlBalanceGases.Controls.Add(Me.rdoCustom3)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryCustom1)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryCustom1)
        Me.pnlBalanceGases.Controls.Add(Me.rdoCustom1)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryN2O)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryN2O)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryHe)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryHe)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryCO2)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryCO2)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryO2)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryO2)
        Me.pnlBalanceGases.Controls.Add(Me.nudExpiratoryN2)
        Me.pnlBalanceGases.Controls.Add(Me.nudInspiratoryN2)
        Me.pnlBalanceGases.Controls.Add(Me.rdoN2O)
        Me.pnlBalanceGases.Controls.Add(Me.rdoHe)
        Me.pnlBalanceGases.Controls.Add(Me.rdoCO2)
        Me.pnlBalanceGases.Controls.Add(Me.rdoO2)
        Me.pnlBalanceGases.Controls.Add(Me.rdoN2)
        Me.pnlBalanceGases.Controls.Add(Me.lblBalanceGas)
        Me.pnlBalanceGases.Controls.Add(Me.lblExpiratory)
        Me.pnlBalanceGases.Controls.Add(Me.lblInspiratory)
        Me.pnlBalanceGases.Location = New System.Drawing.Point(6, 0)
        Me.pnlBalanceGases.Name = "pnlBalanceGases"
        Me.pnlBalanceGases.Size = New System.Drawing.Size(340, 287)
        Me.pnlBalanceGases.TabIndex = 0
        'lblExpPercent
        Me.lblExpPercent.AutoSize = True
        Me.lblExpPercent.Location = New System.Drawing.Point(291, 15)
        Me.lblExpPercent.Name = "lblExpPercent"
        Me.lblExpPercent.Size = New System.Drawing.Size(21, 13)
        Me.lblExpPercent.TabIndex = 49
        Me.lblExpPercent.Text = "(%)"
        'lblInspPercent
        Me.lblInspPercent.AutoSize = True
        Me.lblInspPercent.Location = New System.Drawing.Point(191, 15)
        Me.lblInspPercent.Name = "lblInspPercent"
        Me.lblInspPercent.Size = New System.Drawing.Size(21, 13)
        Me.lblInspPercent.TabIndex = 48
        Me.lblInspPercent.Text = "(%)"
        'nudExpiratoryCustom10
        Me.nudExpiratoryCustom10.BackColor = System.Drawing.SystemColors.Window
        Me.nudExpiratoryCustom10.DecimalPlaces = 2
        Me.nudExpiratoryCustom10.Enabled = False
        Me.nudExpiratoryCustom10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryCustom10.Location = New System.Drawing.Point(237, 429)
        Me.nudExpiratoryCustom10.Name = "nudExpiratoryCustom10"
        Me.nudExpiratoryCustom10.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryCustom10.TabIndex = 47
        'nudInspiratoryCustom10
        Me.nudInspiratoryCustom10.BackColor = System.Drawing.SystemColors.Window
        Me.nudInspiratoryCustom10.DecimalPlaces = 2
        Me.nudInspiratoryCustom10.Enabled = False
        Me.nudInspiratoryCustom10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryCustom10.Location = New System.Drawing.Point(134, 429)
        Me.nudInspiratoryCustom10.Name = "nudInspiratoryCustom10"
        Me.nudInspiratoryCustom10.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryCustom10.TabIndex = 46
        'rdoCustom10
        Me.rdoCustom10.AutoSize = True
        Me.rdoCustom10.Enabled = False
        Me.rdoCustom10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCustom10.Location = New System.Drawing.Point(27, 429)
        Me.rdoCustom10.Name = "rdoCustom10"
        Me.rdoCustom10.Size = New System.Drawing.Size(82, 17)
        Me.rdoCustom10.TabIndex = 45
        Me.rdoCustom10.Text = "Custom #10"
        Me.rdoCustom10.UseVisualStyleBackColor = True
        'nudExpiratoryCustom9
        Me.nudExpiratoryCustom9.BackColor = System.Drawing.SystemColors.Window
        Me.nudExpiratoryCustom9.DecimalPlaces = 2
        Me.nudExpiratoryCustom9.Enabled = False
        Me.nudExpiratoryCustom9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryCustom9.Location = New System.Drawing.Point(237, 401)
        Me.nudExpiratoryCustom9.Name = "nudExpiratoryCustom9"
        Me.nudExpiratoryCustom9.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryCustom9.TabIndex = 44
        'nudInspiratoryCustom9
        Me.nudInspiratoryCustom9.BackColor = System.Drawing.SystemColors.Window
        Me.nudInspiratoryCustom9.DecimalPlaces = 2
        Me.nudInspiratoryCustom9.Enabled = False
        Me.nudInspiratoryCustom9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryCustom9.Location = New System.Drawing.Point(134, 401)
        Me.nudInspiratoryCustom9.Name = "nudInspiratoryCustom9"
        Me.nudInspiratoryCustom9.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryCustom9.TabIndex = 43
        'rdoCustom9
        Me.rdoCustom9.AutoSize = True
        Me.rdoCustom9.Enabled = False
        Me.rdoCustom9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCustom9.Location = New System.Drawing.Point(27, 400)
        Me.rdoCustom9.Name = "rdoCustom9"
        Me.rdoCustom9.Size = New System.Drawing.Size(76, 17)
        Me.rdoCustom9.TabIndex = 42
        Me.rdoCustom9.Text = "Custom #9"
        Me.rdoCustom9.UseVisualStyleBackColor = True
        'nudExpiratoryCustom8
        Me.nudExpiratoryCustom8.BackColor = System.Drawing.SystemColors.Window
        Me.nudExpiratoryCustom8.DecimalPlaces = 2
        Me.nudExpiratoryCustom8.Enabled = False
        Me.nudExpiratoryCustom8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryCustom8.Location = New System.Drawing.Point(237, 373)
        Me.nudExpiratoryCustom8.Name = "nudExpiratoryCustom8"
        Me.nudExpiratoryCustom8.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryCustom8.TabIndex = 41
        'nudInspiratoryCustom8
        Me.nudInspiratoryCustom8.BackColor = System.Drawing.SystemColors.Window
        Me.nudInspiratoryCustom8.DecimalPlaces = 2
        Me.nudInspiratoryCustom8.Enabled = False
        Me.nudInspiratoryCustom8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryCustom8.Location = New System.Drawing.Point(134, 373)
        Me.nudInspiratoryCustom8.Name = "nudInspiratoryCustom8"
        Me.nudInspiratoryCustom8.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryCustom8.TabIndex = 40
        'rdoCustom8
        Me.rdoCustom8.AutoSize = True
        Me.rdoCustom8.Enabled = False
        Me.rdoCustom8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCustom8.Location = New System.Drawing.Point(27, 373)
        Me.rdoCustom8.Name = "rdoCustom8"
        Me.rdoCustom8.Size = New System.Drawing.Size(76, 17)
        Me.rdoCustom8.TabIndex = 39
        Me.rdoCustom8.Text = "Custom #8"
        Me.rdoCustom8.UseVisualStyleBackColor = True
        'nudExpiratoryCustom7
        Me.nudExpiratoryCustom7.BackColor = System.Drawing.SystemColors.Window
        Me.nudExpiratoryCustom7.DecimalPlaces = 2
        Me.nudExpiratoryCustom7.Enabled = False
        Me.nudExpiratoryCustom7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryCustom7.Location = New System.Drawing.Point(237, 345)
        Me.nudExpiratoryCustom7.Name = "nudExpiratoryCustom7"
        Me.nudExpiratoryCustom7.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryCustom7.TabIndex = 38
        'nudInspiratoryCustom7
        Me.nudInspiratoryCustom7.BackColor = System.Drawing.SystemColors.Window
        Me.nudInspiratoryCustom7.DecimalPlaces = 2
        Me.nudInspiratoryCustom7.Enabled = False
        Me.nudInspiratoryCustom7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryCustom7.Location = New System.Drawing.Point(134, 345)
        Me.nudInspiratoryCustom7.Name = "nudInspiratoryCustom7"
        Me.nudInspiratoryCustom7.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryCustom7.TabIndex = 37
        'rdoCustom7
        Me.rdoCustom7.AutoSize = True
        Me.rdoCustom7.Enabled = False
        Me.rdoCustom7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCustom7.Location = New System.Drawing.Point(27, 344)
        Me.rdoCustom7.Name = "rdoCustom7"
        Me.rdoCustom7.Size = New System.Drawing.Size(76, 17)
        Me.rdoCustom7.TabIndex = 36
        Me.rdoCustom7.Text = "Custom #7"
        Me.rdoCustom7.UseVisualStyleBackColor = True
        'nudExpiratoryCustom6
        Me.nudExpiratoryCustom6.BackColor = System.Drawing.SystemColors.Window
        Me.nudExpiratoryCustom6.DecimalPlaces = 2
        Me.nudExpiratoryCustom6.Enabled = False
        Me.nudExpiratoryCustom6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryCustom6.Location = New System.Drawing.Point(237, 317)
        Me.nudExpiratoryCustom6.Name = "nudExpiratoryCustom6"
        Me.nudExpiratoryCustom6.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryCustom6.TabIndex = 35
        'nudInspiratoryCustom6
        Me.nudInspiratoryCustom6.BackColor = System.Drawing.SystemColors.Window
        Me.nudInspiratoryCustom6.DecimalPlaces = 2
        Me.nudInspiratoryCustom6.Enabled = False
        Me.nudInspiratoryCustom6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryCustom6.Location = New System.Drawing.Point(134, 317)
        Me.nudInspiratoryCustom6.Name = "nudInspiratoryCustom6"
        Me.nudInspiratoryCustom6.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryCustom6.TabIndex = 34
        'rdoCustom6
        Me.rdoCustom6.AutoSize = True
        Me.rdoCustom6.Enabled = False
        Me.rdoCustom6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCustom6.Location = New System.Drawing.Point(27, 317)
        Me.rdoCustom6.Name = "rdoCustom6"
        Me.rdoCustom6.Size = New System.Drawing.Size(76, 17)
        Me.rdoCustom6.TabIndex = 33
        Me.rdoCustom6.Text = "Custom #6"
        Me.rdoCustom6.UseVisualStyleBackColor = True
        'nudExpiratoryCustom5
        Me.nudExpiratoryCustom5.BackColor = System.Drawing.SystemColors.Window
        Me.nudExpiratoryCustom5.DecimalPlaces = 2
        Me.nudExpiratoryCustom5.Enabled = False
        Me.nudExpiratoryCustom5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryCustom5.Location = New System.Drawing.Point(237, 289)
        Me.nudExpiratoryCustom5.Name = "nudExpiratoryCustom5"
        Me.nudExpiratoryCustom5.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryCustom5.TabIndex = 32
        'nudInspiratoryCustom5
        Me.nudInspiratoryCustom5.BackColor = System.Drawing.SystemColors.Window
        Me.nudInspiratoryCustom5.DecimalPlaces = 2
        Me.nudInspiratoryCustom5.Enabled = False
        Me.nudInspiratoryCustom5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryCustom5.Location = New System.Drawing.Point(134, 289)
        Me.nudInspiratoryCustom5.Name = "nudInspiratoryCustom5"
        Me.nudInspiratoryCustom5.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryCustom5.TabIndex = 31
        'rdoCustom5
        Me.rdoCustom5.AutoSize = True
        Me.rdoCustom5.Enabled = False
        Me.rdoCustom5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCustom5.Location = New System.Drawing.Point(27, 290)
        Me.rdoCustom5.Name = "rdoCustom5"
        Me.rdoCustom5.Size = New System.Drawing.Size(76, 17)
        Me.rdoCustom5.TabIndex = 30
        Me.rdoCustom5.Text = "Custom #5"
        Me.rdoCustom5.UseVisualStyleBackColor = True
        'nudExpiratoryCustom4
        Me.nudExpiratoryCustom4.BackColor = System.Drawing.SystemColors.Window
        Me.nudExpiratoryCustom4.DecimalPlaces = 2
        Me.nudExpiratoryCustom4.Enabled = False
        Me.nudExpiratoryCustom4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryCustom4.Location = New System.Drawing.Point(237, 260)
        Me.nudExpiratoryCustom4.Name = "nudExpiratoryCustom4"
        Me.nudExpiratoryCustom4.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryCustom4.TabIndex = 29
        'nudInspiratoryCustom4
        Me.nudInspiratoryCustom4.BackColor = System.Drawing.SystemColors.Window
        Me.nudInspiratoryCustom4.DecimalPlaces = 2
        Me.nudInspiratoryCustom4.Enabled = False
        Me.nudInspiratoryCustom4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryCustom4.Location = New System.Drawing.Point(134, 261)
        Me.nudInspiratoryCustom4.Name = "nudInspiratoryCustom4"
        Me.nudInspiratoryCustom4.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryCustom4.TabIndex = 28
        'rdoCustom4
        Me.rdoCustom4.AutoSize = True
        Me.rdoCustom4.Enabled = False
        Me.rdoCustom4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCustom4.Location = New System.Drawing.Point(27, 263)
        Me.rdoCustom4.Name = "rdoCustom4"
        Me.rdoCustom4.Size = New System.Drawing.Size(76, 17)
        Me.rdoCustom4.TabIndex = 27
        Me.rdoCustom4.Text = "Custom #4"
        Me.rdoCustom4.UseVisualStyleBackColor = True
        'nudExpiratoryCustom2
        Me.nudExpiratoryCustom2.BackColor = System.Drawing.SystemColors.Window
        Me.nudExpiratoryCustom2.DecimalPlaces = 2
        Me.nudExpiratoryCustom2.Enabled = False
        Me.nudExpiratoryCustom2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryCustom2.Location = New System.Drawing.Point(237, 204)
        Me.nudExpiratoryCustom2.Name = "nudExpiratoryCustom2"
        Me.nudExpiratoryCustom2.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryCustom2.TabIndex = 23
        'nudInspiratoryCustom2
        Me.nudInspiratoryCustom2.BackColor = System.Drawing.SystemColors.Window
        Me.nudInspiratoryCustom2.DecimalPlaces = 2
        Me.nudInspiratoryCustom2.Enabled = False
        Me.nudInspiratoryCustom2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryCustom2.Location = New System.Drawing.Point(134, 205)
        Me.nudInspiratoryCustom2.Name = "nudInspiratoryCustom2"
        Me.nudInspiratoryCustom2.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryCustom2.TabIndex = 22
        'rdoCustom2
        Me.rdoCustom2.AutoSize = True
        Me.rdoCustom2.Enabled = False
        Me.rdoCustom2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCustom2.Location = New System.Drawing.Point(27, 206)
        Me.rdoCustom2.Name = "rdoCustom2"
        Me.rdoCustom2.Size = New System.Drawing.Size(76, 17)
        Me.rdoCustom2.TabIndex = 21
        Me.rdoCustom2.Text = "Custom #2"
        Me.rdoCustom2.UseVisualStyleBackColor = True
        'nudExpiratoryCustom3
        Me.nudExpiratoryCustom3.BackColor = System.Drawing.SystemColors.Window
        Me.nudExpiratoryCustom3.DecimalPlaces = 2
        Me.nudExpiratoryCustom3.Enabled = False
        Me.nudExpiratoryCustom3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryCustom3.Location = New System.Drawing.Point(237, 232)
        Me.nudExpiratoryCustom3.Name = "nudExpiratoryCustom3"
        Me.nudExpiratoryCustom3.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryCustom3.TabIndex = 26
        'nudInspiratoryCustom3
        Me.nudInspiratoryCustom3.BackColor = System.Drawing.SystemColors.Window
        Me.nudInspiratoryCustom3.DecimalPlaces = 2
        Me.nudInspiratoryCustom3.Enabled = False
        Me.nudInspiratoryCustom3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryCustom3.Location = New System.Drawing.Point(134, 233)
        Me.nudInspiratoryCustom3.Name = "nudInspiratoryCustom3"
        Me.nudInspiratoryCustom3.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryCustom3.TabIndex = 25
        'rdoCustom3
        Me.rdoCustom3.AutoSize = True
        Me.rdoCustom3.Enabled = False
        Me.rdoCustom3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCustom3.Location = New System.Drawing.Point(27, 235)
        Me.rdoCustom3.Name = "rdoCustom3"
        Me.rdoCustom3.Size = New System.Drawing.Size(76, 17)
        Me.rdoCustom3.TabIndex = 24
        Me.rdoCustom3.Text = "Custom #3"
        Me.rdoCustom3.UseVisualStyleBackColor = True
        'nudExpiratoryCustom1
        Me.nudExpiratoryCustom1.BackColor = System.Drawing.SystemColors.Window
        Me.nudExpiratoryCustom1.DecimalPlaces = 2
        Me.nudExpiratoryCustom1.Enabled = False
        Me.nudExpiratoryCustom1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryCustom1.Location = New System.Drawing.Point(237, 176)
        Me.nudExpiratoryCustom1.Name = "nudExpiratoryCustom1"
        Me.nudExpiratoryCustom1.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryCustom1.TabIndex = 20
        'nudInspiratoryCustom1
        Me.nudInspiratoryCustom1.BackColor = System.Drawing.SystemColors.Window
        Me.nudInspiratoryCustom1.DecimalPlaces = 2
        Me.nudInspiratoryCustom1.Enabled = False
        Me.nudInspiratoryCustom1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryCustom1.Location = New System.Drawing.Point(134, 177)
        Me.nudInspiratoryCustom1.Name = "nudInspiratoryCustom1"
        Me.nudInspiratoryCustom1.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryCustom1.TabIndex = 19
        'rdoCustom1
        Me.rdoCustom1.AutoSize = True
        Me.rdoCustom1.Enabled = False
        Me.rdoCustom1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCustom1.Location = New System.Drawing.Point(27, 181)
        Me.rdoCustom1.Name = "rdoCustom1"
        Me.rdoCustom1.Size = New System.Drawing.Size(76, 17)
        Me.rdoCustom1.TabIndex = 18
        Me.rdoCustom1.Text = "Custom #1"
        Me.rdoCustom1.UseVisualStyleBackColor = True
        'nudExpiratoryN2O
        Me.nudExpiratoryN2O.DecimalPlaces = 2
        Me.nudExpiratoryN2O.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryN2O.Location = New System.Drawing.Point(237, 148)
        Me.nudExpiratoryN2O.Name = "nudExpiratoryN2O"
        Me.nudExpiratoryN2O.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryN2O.TabIndex = 17
        'nudInspiratoryN2O
        Me.nudInspiratoryN2O.DecimalPlaces = 2
        Me.nudInspiratoryN2O.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryN2O.Location = New System.Drawing.Point(134, 149)
        Me.nudInspiratoryN2O.Name = "nudInspiratoryN2O"
        Me.nudInspiratoryN2O.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryN2O.TabIndex = 16
        'nudExpiratoryHe
        Me.nudExpiratoryHe.DecimalPlaces = 2
        Me.nudExpiratoryHe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryHe.Location = New System.Drawing.Point(237, 120)
        Me.nudExpiratoryHe.Name = "nudExpiratoryHe"
        Me.nudExpiratoryHe.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryHe.TabIndex = 14
        'nudInspiratoryHe
        Me.nudInspiratoryHe.DecimalPlaces = 2
        Me.nudInspiratoryHe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryHe.Location = New System.Drawing.Point(134, 121)
        Me.nudInspiratoryHe.Name = "nudInspiratoryHe"
        Me.nudInspiratoryHe.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryHe.TabIndex = 13
        'nudExpiratoryCO2
        Me.nudExpiratoryCO2.DecimalPlaces = 2
        Me.nudExpiratoryCO2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryCO2.Location = New System.Drawing.Point(237, 92)
        Me.nudExpiratoryCO2.Name = "nudExpiratoryCO2"
        Me.nudExpiratoryCO2.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryCO2.TabIndex = 11
        'nudInspiratoryCO2
        Me.nudInspiratoryCO2.DecimalPlaces = 2
        Me.nudInspiratoryCO2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryCO2.Location = New System.Drawing.Point(134, 93)
        Me.nudInspiratoryCO2.Name = "nudInspiratoryCO2"
        Me.nudInspiratoryCO2.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryCO2.TabIndex = 10
        'nudExpiratoryO2
        Me.nudExpiratoryO2.DecimalPlaces = 2
        Me.nudExpiratoryO2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryO2.Location = New System.Drawing.Point(238, 64)
        Me.nudExpiratoryO2.Name = "nudExpiratoryO2"
        Me.nudExpiratoryO2.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryO2.TabIndex = 8
        'nudInspiratoryO2
        Me.nudInspiratoryO2.DecimalPlaces = 2
        Me.nudInspiratoryO2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryO2.Location = New System.Drawing.Point(134, 65)
        Me.nudInspiratoryO2.Name = "nudInspiratoryO2"
        Me.nudInspiratoryO2.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryO2.TabIndex = 7
        'nudExpiratoryN2
        Me.nudExpiratoryN2.BackColor = System.Drawing.SystemColors.Window
        Me.nudExpiratoryN2.DecimalPlaces = 2
        Me.nudExpiratoryN2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudExpiratoryN2.Location = New System.Drawing.Point(238, 36)
        Me.nudExpiratoryN2.Name = "nudExpiratoryN2"
        Me.nudExpiratoryN2.Size = New System.Drawing.Size(55, 20)
        Me.nudExpiratoryN2.TabIndex = 5
        'nudInspiratoryN2
        Me.nudInspiratoryN2.BackColor = System.Drawing.SystemColors.Window
        Me.nudInspiratoryN2.DecimalPlaces = 2
        Me.nudInspiratoryN2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudInspiratoryN2.Location = New System.Drawing.Point(134, 37)
        Me.nudInspiratoryN2.Name = "nudInspiratoryN2"
        Me.nudInspiratoryN2.Size = New System.Drawing.Size(55, 20)
        Me.nudInspiratoryN2.TabIndex = 4
        'rdoN2O
        Me.rdoN2O.AutoSize = True
        Me.rdoN2O.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoN2O.Location = New System.Drawing.Point(27, 155)
        Me.rdoN2O.Name = "rdoN2O"
        Me.rdoN2O.Size = New System.Drawing.Size(47, 17)
        Me.rdoN2O.TabIndex = 15
        Me.rdoN2O.Text = "N2O"
        Me.rdoN2O.UseVisualStyleBackColor = True
        'rdoHe
        Me.rdoHe.AutoSize = True
        Me.rdoHe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoHe.Location = New System.Drawing.Point(27, 126)
        Me.rdoHe.Name = "rdoHe"
        Me.rdoHe.Size = New System.Drawing.Size(39, 17)
        Me.rdoHe.TabIndex = 12
        Me.rdoHe.Text = "He"
        Me.rdoHe.UseVisualStyleBackColor = True
        'rdoCO2
        Me.rdoCO2.AutoSize = True
        Me.rdoCO2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoCO2.Location = New System.Drawing.Point(27, 97)
        Me.rdoCO2.Name = "rdoCO2"
        Me.rdoCO2.Size = New System.Drawing.Size(46, 17)
        Me.rdoCO2.TabIndex = 9
        Me.rdoCO2.Text = "CO2"
        Me.rdoCO2.UseVisualStyleBackColor = True
        'rdoO2
        Me.rdoO2.AutoSize = True
        Me.rdoO2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoO2.Location = New System.Drawing.Point(27, 68)
        Me.rdoO2.Name = "rdoO2"
        Me.rdoO2.Size = New System.Drawing.Size(39, 17)
        Me.rdoO2.TabIndex = 6
        Me.rdoO2.Text = "O2"
        Me.rdoO2.UseVisualStyleBackColor = True
        'rdoN2
        Me.rdoN2.AutoSize = True
        Me.rdoN2.Checked = True
        Me.rdoN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoN2.Location = New System.Drawing.Point(27, 39)
        Me.rdoN2.Name = "rdoN2"
        Me.rdoN2.Size = New System.Drawing.Size(39, 17)
        Me.rdoN2.TabIndex = 3
        Me.rdoN2.TabStop = True
        Me.rdoN2.Text = "N2"
        Me.rdoN2.UseVisualStyleBackColor = True
        'lblBalanceGas
        Me.lblBalanceGas.AutoSize = True
        Me.lblBalanceGas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalanceGas.Location = New System.Drawing.Point(27, 14)
        Me.lblBalanceGas.Name = "lblBalanceGas"
        Me.lblBalanceGas.Size = New System.Drawing.Size(68, 13)
        Me.lblBalanceGas.TabIndex = 0
        Me.lblBalanceGas.Text = "Balance Gas"
        'lblExpiratory
        Me.lblExpiratory.AutoSize = True
        Me.lblExpiratory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpiratory.Location = New System.Drawing.Point(233, 13)
        Me.lblExpiratory.Name = "lblExpiratory"
        Me.lblExpiratory.Size = New System.Drawing.Size(56, 14)
        Me.lblExpiratory.TabIndex = 2
        Me.lblExpiratory.Text = "Expiratory"
        'lblInspiratory
        Me.lblInspiratory.AutoSize = True
        Me.lblInspiratory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInspiratory.Location = New System.Drawing.Point(134, 14)
        Me.lblInspiratory.Name = "lblInspiratory"
        Me.lblInspiratory.Size = New System.Drawing.Size(58, 14)
        Me.lblInspiratory.TabIndex = 1
        Me.lblInspiratory.Text = "Inspiratory"
        'cboBlendGas
        Me.cboBlendGas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBlendGas.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBlendGas.FormattingEnabled = True
        Me.cboBlendGas.Location = New System.Drawing.Point(124, 471)
        Me.cboBlendGas.MaxLength = 200
        Me.cboBlendGas.Name = "cboBlendGas"
        Me.cboBlendGas.Size = New System.Drawing.Size(163, 22)
        Me.cboBlendGas.TabIndex = 2
        'lblBlendGas
        Me.lblBlendGas.AutoSize = True
        Me.lblBlendGas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBlendGas.Location = New System.Drawing.Point(32, 474)
        Me.lblBlendGas.Name = "lblBlendGas"
        Me.lblBlendGas.Size = New System.Drawing.Size(56, 13)
        Me.lblBlendGas.TabIndex = 1
        Me.lblBlendGas.Text = "Blend Gas"
        'tpCustomGases
        Me.tpCustomGases.Controls.Add(Me.Panel2)
        Me.tpCustomGases.Location = New System.Drawing.Point(4, 4)
        Me.tpCustomGases.Name = "tpCustomGases"
        Me.tpCustomGases.Size = New System.Drawing.Size(361, 501)
        Me.tpCustomGases.TabIndex = 1
        Me.tpCustomGases.Text = "Custom Gases"
        Me.tpCustomGases.UseVisualStyleBackColor = True
        'Panel2
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel2.Controls.Add(Me.gbUserGas5)
        Me.Panel2.Controls.Add(Me.gbUserGas10)
        Me.Panel2.Controls.Add(Me.gbUserGas9)
        Me.Panel2.Controls.Add(Me.gbUserGas8)
        Me.Panel2.Controls.Add(Me.gbUserGas7)
        Me.Panel2.Controls.Add(Me.gbUserGas6)
        Me.Panel2.Controls.Add(Me.gbUserGas4)
        Me.Panel2.Controls.Add(Me.gbUserGas3)
        Me.Panel2.Controls.Add(Me.gbUserGas2)
        Me.Panel2.Controls.Add(Me.gbUserGas1)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(363, 498)
        Me.Panel2.TabIndex = 1
        'gbUserGas5
        Me.gbUserGas5.Controls.Add(Me.lblViscosityInterceptUserGas5)
        Me.gbUserGas5.Controls.Add(Me.lblViscositycoefficientUserGas5)
        Me.gbUserGas5.Controls.Add(Me.lblMolecularWeightUserGas5)
        Me.gbUserGas5.Controls.Add(Me.btnUserGas5)
        Me.gbUserGas5.Controls.Add(Me.lblViscosityInterceptUnitUserGas5)
        Me.gbUserGas5.Controls.Add(Me.lblViscositycoefficientUnitUserGas5)
        Me.gbUserGas5.Controls.Add(Me.lblMolecularUnitUserGas5)
        Me.gbUserGas5.Controls.Add(Me.nudViscosityInterceptUserGas5)
        Me.gbUserGas5.Controls.Add(Me.nudViscosityCoEfficientUserGas5)
        Me.gbUserGas5.Controls.Add(Me.nudMolecularWeightUserGas5)
        Me.gbUserGas5.Controls.Add(Me.CboSelectGasUserGas5)
        Me.gbUserGas5.Controls.Add(Me.lblSelectGasUserGas5)
        Me.gbUserGas5.Location = New System.Drawing.Point(4, 637)
        Me.gbUserGas5.Name = "gbUserGas5"
        Me.gbUserGas5.Size = New System.Drawing.Size(336, 153)
        Me.gbUserGas5.TabIndex = 4
        Me.gbUserGas5.TabStop = False
        Me.gbUserGas5.Text = "UserGas #5"
        'lblViscosityInterceptUserGas5
        Me.lblViscosityInterceptUserGas5.AutoSize = True
        Me.lblViscosityInterceptUserGas5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUserGas5.Location = New System.Drawing.Point(24, 120)
        Me.lblViscosityInterceptUserGas5.Name = "lblViscosityInterceptUserGas5"
        Me.lblViscosityInterceptUserGas5.Size = New System.Drawing.Size(97, 14)
        Me.lblViscosityInterceptUserGas5.TabIndex = 9
        Me.lblViscosityInterceptUserGas5.Text = "Viscosity Intercept"
        'lblViscositycoefficientUserGas5
        Me.lblViscositycoefficientUserGas5.AutoSize = True
        Me.lblViscositycoefficientUserGas5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUserGas5.Location = New System.Drawing.Point(24, 88)
        Me.lblViscositycoefficientUserGas5.Name = "lblViscositycoefficientUserGas5"
        Me.lblViscositycoefficientUserGas5.Size = New System.Drawing.Size(111, 14)
        Me.lblViscositycoefficientUserGas5.TabIndex = 6
        Me.lblViscositycoefficientUserGas5.Text = "Viscosity Co-Efficient"
        'lblMolecularWeightUserGas5
        Me.lblMolecularWeightUserGas5.AutoSize = True
        Me.lblMolecularWeightUserGas5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularWeightUserGas5.Location = New System.Drawing.Point(24, 56)
        Me.lblMolecularWeightUserGas5.Name = "lblMolecularWeightUserGas5"
        Me.lblMolecularWeightUserGas5.Size = New System.Drawing.Size(89, 14)
        Me.lblMolecularWeightUserGas5.TabIndex = 3
        Me.lblMolecularWeightUserGas5.Text = "Molecular Weight"
        'btnUserGas5
        Me.btnUserGas5.Location = New System.Drawing.Point(280, 20)
        Me.btnUserGas5.Name = "btnUserGas5"
        Me.btnUserGas5.Size = New System.Drawing.Size(47, 23)
        Me.btnUserGas5.TabIndex = 2
        Me.btnUserGas5.Text = "Edit"
        Me.btnUserGas5.UseVisualStyleBackColor = True
        'lblViscosityInterceptUnitUserGas5
        Me.lblViscosityInterceptUnitUserGas5.AutoSize = True
        Me.lblViscosityInterceptUnitUserGas5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUnitUserGas5.Location = New System.Drawing.Point(250, 120)
        Me.lblViscosityInterceptUnitUserGas5.Name = "lblViscosityInterceptUnitUserGas5"
        Me.lblViscosityInterceptUnitUserGas5.Size = New System.Drawing.Size(53, 14)
        Me.lblViscosityInterceptUnitUserGas5.TabIndex = 11
        Me.lblViscosityInterceptUnitUserGas5.Text = "µP @ 0°C"
        'lblViscositycoefficientUnitUserGas5
        Me.lblViscositycoefficientUnitUserGas5.AutoSize = True
        Me.lblViscositycoefficientUnitUserGas5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUnitUserGas5.Location = New System.Drawing.Point(250, 88)
        Me.lblViscositycoefficientUnitUserGas5.Name = "lblViscositycoefficientUnitUserGas5"
        Me.lblViscositycoefficientUnitUserGas5.Size = New System.Drawing.Size(33, 14)
        Me.lblViscositycoefficientUnitUserGas5.TabIndex = 8
        Me.lblViscositycoefficientUnitUserGas5.Text = "µP/°C"
        'lblMolecularUnitUserGas5
        Me.lblMolecularUnitUserGas5.AutoSize = True
        Me.lblMolecularUnitUserGas5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularUnitUserGas5.Location = New System.Drawing.Point(250, 56)
        Me.lblMolecularUnitUserGas5.Name = "lblMolecularUnitUserGas5"
        Me.lblMolecularUnitUserGas5.Size = New System.Drawing.Size(38, 14)
        Me.lblMolecularUnitUserGas5.TabIndex = 5
        Me.lblMolecularUnitUserGas5.Text = "g/mole"
        'nudViscosityInterceptUserGas5
        Me.nudViscosityInterceptUserGas5.DecimalPlaces = 3
        Me.nudViscosityInterceptUserGas5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityInterceptUserGas5.Location = New System.Drawing.Point(148, 117)
        Me.nudViscosityInterceptUserGas5.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityInterceptUserGas5.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityInterceptUserGas5.Name = "nudViscosityInterceptUserGas5"
        Me.nudViscosityInterceptUserGas5.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityInterceptUserGas5.TabIndex = 10
        'nudViscosityCoEfficientUserGas5
        Me.nudViscosityCoEfficientUserGas5.DecimalPlaces = 3
        Me.nudViscosityCoEfficientUserGas5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityCoEfficientUserGas5.Location = New System.Drawing.Point(148, 85)
        Me.nudViscosityCoEfficientUserGas5.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityCoEfficientUserGas5.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityCoEfficientUserGas5.Name = "nudViscosityCoEfficientUserGas5"
        Me.nudViscosityCoEfficientUserGas5.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityCoEfficientUserGas5.TabIndex = 7
        'nudMolecularWeightUserGas5
        Me.nudMolecularWeightUserGas5.DecimalPlaces = 3
        Me.nudMolecularWeightUserGas5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMolecularWeightUserGas5.Location = New System.Drawing.Point(148, 53)
        Me.nudMolecularWeightUserGas5.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudMolecularWeightUserGas5.Name = "nudMolecularWeightUserGas5"
        Me.nudMolecularWeightUserGas5.Size = New System.Drawing.Size(90, 20)
        Me.nudMolecularWeightUserGas5.TabIndex = 4
        'CboSelectGasUserGas5
        Me.CboSelectGasUserGas5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSelectGasUserGas5.FormattingEnabled = True
        Me.CboSelectGasUserGas5.Location = New System.Drawing.Point(116, 20)
        Me.CboSelectGasUserGas5.MaxLength = 200
        Me.CboSelectGasUserGas5.Name = "CboSelectGasUserGas5"
        Me.CboSelectGasUserGas5.Size = New System.Drawing.Size(155, 22)
        Me.CboSelectGasUserGas5.TabIndex = 1
        'lblSelectGasUserGas5
        Me.lblSelectGasUserGas5.AutoSize = True
        Me.lblSelectGasUserGas5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectGasUserGas5.Location = New System.Drawing.Point(24, 24)
        Me.lblSelectGasUserGas5.Name = "lblSelectGasUserGas5"
        Me.lblSelectGasUserGas5.Size = New System.Drawing.Size(60, 14)
        Me.lblSelectGasUserGas5.TabIndex = 0
        Me.lblSelectGasUserGas5.Text = "Select Gas"
        'gbUserGas10
        Me.gbUserGas10.Controls.Add(Me.lblSelectGasUserGas10)
        Me.gbUserGas10.Controls.Add(Me.btnUserGas10)
        Me.gbUserGas10.Controls.Add(Me.nudMolecularWeightUserGas10)
        Me.gbUserGas10.Controls.Add(Me.lblViscosityInterceptUnitUserGas10)
        Me.gbUserGas10.Controls.Add(Me.lblViscositycoefficientUnitUserGas10)
        Me.gbUserGas10.Controls.Add(Me.lblMolecularUnitUserGas10)
        Me.gbUserGas10.Controls.Add(Me.nudViscosityInterceptUserGas10)
        Me.gbUserGas10.Controls.Add(Me.nudViscosityCoEfficientUserGas10)
        Me.gbUserGas10.Controls.Add(Me.lblViscosityInterceptUserGas10)
        Me.gbUserGas10.Controls.Add(Me.lblViscositycoefficientUserGas10)
        Me.gbUserGas10.Controls.Add(Me.lblMolecularWeightUserGas10)
        Me.gbUserGas10.Controls.Add(Me.CboSelectGasUserGas10)
        Me.gbUserGas10.Location = New System.Drawing.Point(7, 1437)
        Me.gbUserGas10.Name = "gbUserGas10"
        Me.gbUserGas10.Size = New System.Drawing.Size(336, 159)
        Me.gbUserGas10.TabIndex = 9
        Me.gbUserGas10.TabStop = False
        Me.gbUserGas10.Text = "UserGas #10"
        'lblSelectGasUserGas10
        Me.lblSelectGasUserGas10.AutoSize = True
        Me.lblSelectGasUserGas10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectGasUserGas10.Location = New System.Drawing.Point(24, 25)
        Me.lblSelectGasUserGas10.Name = "lblSelectGasUserGas10"
        Me.lblSelectGasUserGas10.Size = New System.Drawing.Size(60, 14)
        Me.lblSelectGasUserGas10.TabIndex = 0
        Me.lblSelectGasUserGas10.Text = "Select Gas"
        'btnUserGas10
        Me.btnUserGas10.Location = New System.Drawing.Point(280, 21)
        Me.btnUserGas10.Name = "btnUserGas10"
        Me.btnUserGas10.Size = New System.Drawing.Size(47, 23)
        Me.btnUserGas10.TabIndex = 2
        Me.btnUserGas10.Text = "Edit"
        Me.btnUserGas10.UseVisualStyleBackColor = True
        'nudMolecularWeightUserGas10
        Me.nudMolecularWeightUserGas10.DecimalPlaces = 3
        Me.nudMolecularWeightUserGas10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMolecularWeightUserGas10.Location = New System.Drawing.Point(146, 54)
        Me.nudMolecularWeightUserGas10.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudMolecularWeightUserGas10.Name = "nudMolecularWeightUserGas10"
        Me.nudMolecularWeightUserGas10.Size = New System.Drawing.Size(90, 20)
        Me.nudMolecularWeightUserGas10.TabIndex = 4
        'lblViscosityInterceptUnitUserGas10
        Me.lblViscosityInterceptUnitUserGas10.AutoSize = True
        Me.lblViscosityInterceptUnitUserGas10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUnitUserGas10.Location = New System.Drawing.Point(250, 121)
        Me.lblViscosityInterceptUnitUserGas10.Name = "lblViscosityInterceptUnitUserGas10"
        Me.lblViscosityInterceptUnitUserGas10.Size = New System.Drawing.Size(53, 14)
        Me.lblViscosityInterceptUnitUserGas10.TabIndex = 11
        Me.lblViscosityInterceptUnitUserGas10.Text = "µP @ 0°C"
        'lblViscositycoefficientUnitUserGas10
        Me.lblViscositycoefficientUnitUserGas10.AutoSize = True
        Me.lblViscositycoefficientUnitUserGas10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUnitUserGas10.Location = New System.Drawing.Point(250, 89)
        Me.lblViscositycoefficientUnitUserGas10.Name = "lblViscositycoefficientUnitUserGas10"
        Me.lblViscositycoefficientUnitUserGas10.Size = New System.Drawing.Size(33, 14)
        Me.lblViscositycoefficientUnitUserGas10.TabIndex = 8
        Me.lblViscositycoefficientUnitUserGas10.Text = "µP/°C"
        'lblMolecularUnitUserGas10
        Me.lblMolecularUnitUserGas10.AutoSize = True
        Me.lblMolecularUnitUserGas10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularUnitUserGas10.Location = New System.Drawing.Point(250, 57)
        Me.lblMolecularUnitUserGas10.Name = "lblMolecularUnitUserGas10"
        Me.lblMolecularUnitUserGas10.Size = New System.Drawing.Size(38, 14)
        Me.lblMolecularUnitUserGas10.TabIndex = 5
        Me.lblMolecularUnitUserGas10.Text = "g/mole"
        'nudViscosityInterceptUserGas10
        Me.nudViscosityInterceptUserGas10.DecimalPlaces = 3
        Me.nudViscosityInterceptUserGas10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityInterceptUserGas10.Location = New System.Drawing.Point(146, 118)
        Me.nudViscosityInterceptUserGas10.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityInterceptUserGas10.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityInterceptUserGas10.Name = "nudViscosityInterceptUserGas10"
        Me.nudViscosityInterceptUserGas10.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityInterceptUserGas10.TabIndex = 10
        'nudViscosityCoEfficientUserGas10
        Me.nudViscosityCoEfficientUserGas10.DecimalPlaces = 3
        Me.nudViscosityCoEfficientUserGas10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityCoEfficientUserGas10.Location = New System.Drawing.Point(146, 86)
        Me.nudViscosityCoEfficientUserGas10.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityCoEfficientUserGas10.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityCoEfficientUserGas10.Name = "nudViscosityCoEfficientUserGas10"
        Me.nudViscosityCoEfficientUserGas10.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityCoEfficientUserGas10.TabIndex = 7
        'lblViscosityInterceptUserGas10
        Me.lblViscosityInterceptUserGas10.AutoSize = True
        Me.lblViscosityInterceptUserGas10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUserGas10.Location = New System.Drawing.Point(24, 121)
        Me.lblViscosityInterceptUserGas10.Name = "lblViscosityInterceptUserGas10"
        Me.lblViscosityInterceptUserGas10.Size = New System.Drawing.Size(97, 14)
        Me.lblViscosityInterceptUserGas10.TabIndex = 9
        Me.lblViscosityInterceptUserGas10.Text = "Viscosity Intercept"
        'lblViscositycoefficientUserGas10
        Me.lblViscositycoefficientUserGas10.AutoSize = True
        Me.lblViscositycoefficientUserGas10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUserGas10.Location = New System.Drawing.Point(24, 89)
        Me.lblViscositycoefficientUserGas10.Name = "lblViscositycoefficientUserGas10"
        Me.lblViscositycoefficientUserGas10.Size = New System.Drawing.Size(111, 14)
        Me.lblViscositycoefficientUserGas10.TabIndex = 6
        Me.lblViscositycoefficientUserGas10.Text = "Viscosity Co-Efficient"
        'lblMolecularWeightUserGas10
        Me.lblMolecularWeightUserGas10.AutoSize = True
        Me.lblMolecularWeightUserGas10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularWeightUserGas10.Location = New System.Drawing.Point(24, 57)
        Me.lblMolecularWeightUserGas10.Name = "lblMolecularWeightUserGas10"
        Me.lblMolecularWeightUserGas10.Size = New System.Drawing.Size(89, 14)
        Me.lblMolecularWeightUserGas10.TabIndex = 3
        Me.lblMolecularWeightUserGas10.Text = "Molecular Weight"
        'CboSelectGasUserGas10
        Me.CboSelectGasUserGas10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSelectGasUserGas10.FormattingEnabled = True
        Me.CboSelectGasUserGas10.Location = New System.Drawing.Point(116, 21)
        Me.CboSelectGasUserGas10.MaxLength = 200
        Me.CboSelectGasUserGas10.Name = "CboSelectGasUserGas10"
        Me.CboSelectGasUserGas10.Size = New System.Drawing.Size(155, 22)
        Me.CboSelectGasUserGas10.TabIndex = 1
        'gbUserGas9
        Me.gbUserGas9.Controls.Add(Me.btnUserGas9)
        Me.gbUserGas9.Controls.Add(Me.lblSelectGasUserGas9)
        Me.gbUserGas9.Controls.Add(Me.nudMolecularWeightUserGas9)
        Me.gbUserGas9.Controls.Add(Me.lblViscosityInterceptUnitUserGas9)
        Me.gbUserGas9.Controls.Add(Me.lblViscositycoefficientUnitUserGas9)
        Me.gbUserGas9.Controls.Add(Me.lblMolecularUnitUserGas9)
        Me.gbUserGas9.Controls.Add(Me.nudViscosityInterceptUserGas9)
        Me.gbUserGas9.Controls.Add(Me.nudViscosityCoEfficientUserGas9)
        Me.gbUserGas9.Controls.Add(Me.lblViscosityInterceptUserGas9)
        Me.gbUserGas9.Controls.Add(Me.lblViscositycoefficientUserGas9)
        Me.gbUserGas9.Controls.Add(Me.lblMolecularWeightUserGas9)
        Me.gbUserGas9.Controls.Add(Me.CboSelectGasUserGas9)
        Me.gbUserGas9.Location = New System.Drawing.Point(3, 1277)
        Me.gbUserGas9.Name = "gbUserGas9"
        Me.gbUserGas9.Size = New System.Drawing.Size(336, 153)
        Me.gbUserGas9.TabIndex = 8
        Me.gbUserGas9.TabStop = False
        Me.gbUserGas9.Text = "UserGas #9"
        'btnUserGas9
        Me.btnUserGas9.Location = New System.Drawing.Point(280, 21)
        Me.btnUserGas9.Name = "btnUserGas9"
        Me.btnUserGas9.Size = New System.Drawing.Size(47, 23)
        Me.btnUserGas9.TabIndex = 2
        Me.btnUserGas9.Text = "Edit"
        Me.btnUserGas9.UseVisualStyleBackColor = True
        'lblSelectGasUserGas9
        Me.lblSelectGasUserGas9.AutoSize = True
        Me.lblSelectGasUserGas9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectGasUserGas9.Location = New System.Drawing.Point(24, 25)
        Me.lblSelectGasUserGas9.Name = "lblSelectGasUserGas9"
        Me.lblSelectGasUserGas9.Size = New System.Drawing.Size(60, 14)
        Me.lblSelectGasUserGas9.TabIndex = 0
        Me.lblSelectGasUserGas9.Text = "Select Gas"
        'nudMolecularWeightUserGas9
        Me.nudMolecularWeightUserGas9.DecimalPlaces = 3
        Me.nudMolecularWeightUserGas9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMolecularWeightUserGas9.Location = New System.Drawing.Point(146, 53)
        Me.nudMolecularWeightUserGas9.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudMolecularWeightUserGas9.Name = "nudMolecularWeightUserGas9"
        Me.nudMolecularWeightUserGas9.Size = New System.Drawing.Size(90, 20)
        Me.nudMolecularWeightUserGas9.TabIndex = 4
        'lblViscosityInterceptUnitUserGas9
        Me.lblViscosityInterceptUnitUserGas9.AutoSize = True
        Me.lblViscosityInterceptUnitUserGas9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUnitUserGas9.Location = New System.Drawing.Point(250, 118)
        Me.lblViscosityInterceptUnitUserGas9.Name = "lblViscosityInterceptUnitUserGas9"
        Me.lblViscosityInterceptUnitUserGas9.Size = New System.Drawing.Size(53, 14)
        Me.lblViscosityInterceptUnitUserGas9.TabIndex = 11
        Me.lblViscosityInterceptUnitUserGas9.Text = "µP @ 0°C"
        'lblViscositycoefficientUnitUserGas9
        Me.lblViscositycoefficientUnitUserGas9.AutoSize = True
        Me.lblViscositycoefficientUnitUserGas9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUnitUserGas9.Location = New System.Drawing.Point(250, 87)
        Me.lblViscositycoefficientUnitUserGas9.Name = "lblViscositycoefficientUnitUserGas9"
        Me.lblViscositycoefficientUnitUserGas9.Size = New System.Drawing.Size(33, 14)
        Me.lblViscositycoefficientUnitUserGas9.TabIndex = 8
        Me.lblViscositycoefficientUnitUserGas9.Text = "µP/°C"
        'lblMolecularUnitUserGas9
        Me.lblMolecularUnitUserGas9.AutoSize = True
        Me.lblMolecularUnitUserGas9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularUnitUserGas9.Location = New System.Drawing.Point(250, 56)
        Me.lblMolecularUnitUserGas9.Name = "lblMolecularUnitUserGas9"
        Me.lblMolecularUnitUserGas9.Size = New System.Drawing.Size(38, 14)
        Me.lblMolecularUnitUserGas9.TabIndex = 5
        Me.lblMolecularUnitUserGas9.Text = "g/mole"
        'nudViscosityInterceptUserGas9
        Me.nudViscosityInterceptUserGas9.DecimalPlaces = 3
        Me.nudViscosityInterceptUserGas9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityInterceptUserGas9.Location = New System.Drawing.Point(146, 115)
        Me.nudViscosityInterceptUserGas9.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityInterceptUserGas9.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityInterceptUserGas9.Name = "nudViscosityInterceptUserGas9"
        Me.nudViscosityInterceptUserGas9.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityInterceptUserGas9.TabIndex = 10
        'nudViscosityCoEfficientUserGas9
        Me.nudViscosityCoEfficientUserGas9.DecimalPlaces = 3
        Me.nudViscosityCoEfficientUserGas9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityCoEfficientUserGas9.Location = New System.Drawing.Point(146, 84)
        Me.nudViscosityCoEfficientUserGas9.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityCoEfficientUserGas9.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityCoEfficientUserGas9.Name = "nudViscosityCoEfficientUserGas9"
        Me.nudViscosityCoEfficientUserGas9.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityCoEfficientUserGas9.TabIndex = 7
        'lblViscosityInterceptUserGas9
        Me.lblViscosityInterceptUserGas9.AutoSize = True
        Me.lblViscosityInterceptUserGas9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUserGas9.Location = New System.Drawing.Point(24, 118)
        Me.lblViscosityInterceptUserGas9.Name = "lblViscosityInterceptUserGas9"
        Me.lblViscosityInterceptUserGas9.Size = New System.Drawing.Size(97, 14)
        Me.lblViscosityInterceptUserGas9.TabIndex = 9
        Me.lblViscosityInterceptUserGas9.Text = "Viscosity Intercept"
        'lblViscositycoefficientUserGas9
        Me.lblViscositycoefficientUserGas9.AutoSize = True
        Me.lblViscositycoefficientUserGas9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUserGas9.Location = New System.Drawing.Point(24, 87)
        Me.lblViscositycoefficientUserGas9.Name = "lblViscositycoefficientUserGas9"
        Me.lblViscositycoefficientUserGas9.Size = New System.Drawing.Size(111, 14)
        Me.lblViscositycoefficientUserGas9.TabIndex = 6
        Me.lblViscositycoefficientUserGas9.Text = "Viscosity Co-Efficient"
        'lblMolecularWeightUserGas9
        Me.lblMolecularWeightUserGas9.AutoSize = True
        Me.lblMolecularWeightUserGas9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularWeightUserGas9.Location = New System.Drawing.Point(24, 56)
        Me.lblMolecularWeightUserGas9.Name = "lblMolecularWeightUserGas9"
        Me.lblMolecularWeightUserGas9.Size = New System.Drawing.Size(89, 14)
        Me.lblMolecularWeightUserGas9.TabIndex = 3
        Me.lblMolecularWeightUserGas9.Text = "Molecular Weight"
        'CboSelectGasUserGas9
        Me.CboSelectGasUserGas9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSelectGasUserGas9.FormattingEnabled = True
        Me.CboSelectGasUserGas9.Location = New System.Drawing.Point(116, 21)
        Me.CboSelectGasUserGas9.MaxLength = 200
        Me.CboSelectGasUserGas9.Name = "CboSelectGasUserGas9"
        Me.CboSelectGasUserGas9.Size = New System.Drawing.Size(155, 22)
        Me.CboSelectGasUserGas9.TabIndex = 1
        'gbUserGas8
        Me.gbUserGas8.Controls.Add(Me.lblSelectGasUserGas8)
        Me.gbUserGas8.Controls.Add(Me.btnUserGas8)
        Me.gbUserGas8.Controls.Add(Me.nudMolecularWeightUserGas8)
        Me.gbUserGas8.Controls.Add(Me.lblViscosityInterceptUnitUserGas8)
        Me.gbUserGas8.Controls.Add(Me.lblViscositycoefficientUnitUserGas8)
        Me.gbUserGas8.Controls.Add(Me.lblMolecularUnitUserGas8)
        Me.gbUserGas8.Controls.Add(Me.nudViscosityInterceptUserGas8)
        Me.gbUserGas8.Controls.Add(Me.nudViscosityCoEfficientUserGas8)
        Me.gbUserGas8.Controls.Add(Me.lblViscosityInterceptUserGas8)
        Me.gbUserGas8.Controls.Add(Me.lblViscositycoefficientUserGas8)
        Me.gbUserGas8.Controls.Add(Me.lblMolecularWeightUserGas8)
        Me.gbUserGas8.Controls.Add(Me.CboSelectGasUserGas8)
        Me.gbUserGas8.Location = New System.Drawing.Point(3, 1117)
        Me.gbUserGas8.Name = "gbUserGas8"
        Me.gbUserGas8.Size = New System.Drawing.Size(336, 153)
        Me.gbUserGas8.TabIndex = 7
        Me.gbUserGas8.TabStop = False
        Me.gbUserGas8.Text = "UserGas #8"
        'lblSelectGasUserGas8
        Me.lblSelectGasUserGas8.AutoSize = True
        Me.lblSelectGasUserGas8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectGasUserGas8.Location = New System.Drawing.Point(24, 25)
        Me.lblSelectGasUserGas8.Name = "lblSelectGasUserGas8"
        Me.lblSelectGasUserGas8.Size = New System.Drawing.Size(60, 14)
        Me.lblSelectGasUserGas8.TabIndex = 0
        Me.lblSelectGasUserGas8.Text = "Select Gas"
        'btnUserGas8
        Me.btnUserGas8.Location = New System.Drawing.Point(280, 21)
        Me.btnUserGas8.Name = "btnUserGas8"
        Me.btnUserGas8.Size = New System.Drawing.Size(47, 23)
        Me.btnUserGas8.TabIndex = 2
        Me.btnUserGas8.Text = "Edit"
        Me.btnUserGas8.UseVisualStyleBackColor = True
        'nudMolecularWeightUserGas8
        Me.nudMolecularWeightUserGas8.DecimalPlaces = 3
        Me.nudMolecularWeightUserGas8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMolecularWeightUserGas8.Location = New System.Drawing.Point(146, 54)
        Me.nudMolecularWeightUserGas8.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudMolecularWeightUserGas8.Name = "nudMolecularWeightUserGas8"
        Me.nudMolecularWeightUserGas8.Size = New System.Drawing.Size(90, 20)
        Me.nudMolecularWeightUserGas8.TabIndex = 4
        'lblViscosityInterceptUnitUserGas8
        Me.lblViscosityInterceptUnitUserGas8.AutoSize = True
        Me.lblViscosityInterceptUnitUserGas8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUnitUserGas8.Location = New System.Drawing.Point(250, 121)
        Me.lblViscosityInterceptUnitUserGas8.Name = "lblViscosityInterceptUnitUserGas8"
        Me.lblViscosityInterceptUnitUserGas8.Size = New System.Drawing.Size(53, 14)
        Me.lblViscosityInterceptUnitUserGas8.TabIndex = 11
        Me.lblViscosityInterceptUnitUserGas8.Text = "µP @ 0°C"
        'lblViscositycoefficientUnitUserGas8
        Me.lblViscositycoefficientUnitUserGas8.AutoSize = True
        Me.lblViscositycoefficientUnitUserGas8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUnitUserGas8.Location = New System.Drawing.Point(250, 89)
        Me.lblViscositycoefficientUnitUserGas8.Name = "lblViscositycoefficientUnitUserGas8"
        Me.lblViscositycoefficientUnitUserGas8.Size = New System.Drawing.Size(33, 14)
        Me.lblViscositycoefficientUnitUserGas8.TabIndex = 8
        Me.lblViscositycoefficientUnitUserGas8.Text = "µP/°C"
        'lblMolecularUnitUserGas8
        Me.lblMolecularUnitUserGas8.AutoSize = True
        Me.lblMolecularUnitUserGas8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularUnitUserGas8.Location = New System.Drawing.Point(250, 57)
        Me.lblMolecularUnitUserGas8.Name = "lblMolecularUnitUserGas8"
        Me.lblMolecularUnitUserGas8.Size = New System.Drawing.Size(38, 14)
        Me.lblMolecularUnitUserGas8.TabIndex = 5
        Me.lblMolecularUnitUserGas8.Text = "g/mole"
        'nudViscosityInterceptUserGas8
        Me.nudViscosityInterceptUserGas8.DecimalPlaces = 3
        Me.nudViscosityInterceptUserGas8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityInterceptUserGas8.Location = New System.Drawing.Point(146, 118)
        Me.nudViscosityInterceptUserGas8.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityInterceptUserGas8.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityInterceptUserGas8.Name = "nudViscosityInterceptUserGas8"
        Me.nudViscosityInterceptUserGas8.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityInterceptUserGas8.TabIndex = 10
        'nudViscosityCoEfficientUserGas8
        Me.nudViscosityCoEfficientUserGas8.DecimalPlaces = 3
        Me.nudViscosityCoEfficientUserGas8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityCoEfficientUserGas8.Location = New System.Drawing.Point(146, 86)
        Me.nudViscosityCoEfficientUserGas8.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityCoEfficientUserGas8.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityCoEfficientUserGas8.Name = "nudViscosityCoEfficientUserGas8"
        Me.nudViscosityCoEfficientUserGas8.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityCoEfficientUserGas8.TabIndex = 7
        'lblViscosityInterceptUserGas8
        Me.lblViscosityInterceptUserGas8.AutoSize = True
        Me.lblViscosityInterceptUserGas8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUserGas8.Location = New System.Drawing.Point(24, 121)
        Me.lblViscosityInterceptUserGas8.Name = "lblViscosityInterceptUserGas8"
        Me.lblViscosityInterceptUserGas8.Size = New System.Drawing.Size(97, 14)
        Me.lblViscosityInterceptUserGas8.TabIndex = 9
        Me.lblViscosityInterceptUserGas8.Text = "Viscosity Intercept"
        'lblViscositycoefficientUserGas8
        Me.lblViscositycoefficientUserGas8.AutoSize = True
        Me.lblViscositycoefficientUserGas8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUserGas8.Location = New System.Drawing.Point(24, 89)
        Me.lblViscositycoefficientUserGas8.Name = "lblViscositycoefficientUserGas8"
        Me.lblViscositycoefficientUserGas8.Size = New System.Drawing.Size(111, 14)
        Me.lblViscositycoefficientUserGas8.TabIndex = 6
        Me.lblViscositycoefficientUserGas8.Text = "Viscosity Co-Efficient"
        'lblMolecularWeightUserGas8
        Me.lblMolecularWeightUserGas8.AutoSize = True
        Me.lblMolecularWeightUserGas8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularWeightUserGas8.Location = New System.Drawing.Point(24, 57)
        Me.lblMolecularWeightUserGas8.Name = "lblMolecularWeightUserGas8"
        Me.lblMolecularWeightUserGas8.Size = New System.Drawing.Size(89, 14)
        Me.lblMolecularWeightUserGas8.TabIndex = 3
        Me.lblMolecularWeightUserGas8.Text = "Molecular Weight"
        'CboSelectGasUserGas8
        Me.CboSelectGasUserGas8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSelectGasUserGas8.FormattingEnabled = True
        Me.CboSelectGasUserGas8.Location = New System.Drawing.Point(116, 21)
        Me.CboSelectGasUserGas8.MaxLength = 200
        Me.CboSelectGasUserGas8.Name = "CboSelectGasUserGas8"
        Me.CboSelectGasUserGas8.Size = New System.Drawing.Size(155, 22)
        Me.CboSelectGasUserGas8.TabIndex = 1
        'gbUserGas7
        Me.gbUserGas7.Controls.Add(Me.lblSelectGasUserGas7)
        Me.gbUserGas7.Controls.Add(Me.btnUserGas7)
        Me.gbUserGas7.Controls.Add(Me.nudMolecularWeightUserGas7)
        Me.gbUserGas7.Controls.Add(Me.lblViscosityInterceptUnitUserGas7)
        Me.gbUserGas7.Controls.Add(Me.lblViscositycoefficientUnitUserGas7)
        Me.gbUserGas7.Controls.Add(Me.lblMolecularUnitUserGas7)
        Me.gbUserGas7.Controls.Add(Me.nudViscosityInterceptUserGas7)
        Me.gbUserGas7.Controls.Add(Me.nudViscosityCoEfficientUserGas7)
        Me.gbUserGas7.Controls.Add(Me.lblViscosityInterceptUserGas7)
        Me.gbUserGas7.Controls.Add(Me.lblViscositycoefficientUserGas7)
        Me.gbUserGas7.Controls.Add(Me.lblMolecularWeightUserGas7)
        Me.gbUserGas7.Controls.Add(Me.CboSelectGasUserGas7)
        Me.gbUserGas7.Location = New System.Drawing.Point(3, 957)
        Me.gbUserGas7.Name = "gbUserGas7"
        Me.gbUserGas7.Size = New System.Drawing.Size(336, 153)
        Me.gbUserGas7.TabIndex = 6
        Me.gbUserGas7.TabStop = False
        Me.gbUserGas7.Text = "UserGas #7"
        'lblSelectGasUserGas7
        Me.lblSelectGasUserGas7.AutoSize = True
        Me.lblSelectGasUserGas7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectGasUserGas7.Location = New System.Drawing.Point(24, 25)
        Me.lblSelectGasUserGas7.Name = "lblSelectGasUserGas7"
        Me.lblSelectGasUserGas7.Size = New System.Drawing.Size(60, 14)
        Me.lblSelectGasUserGas7.TabIndex = 0
        Me.lblSelectGasUserGas7.Text = "Select Gas"
        'btnUserGas7
        Me.btnUserGas7.Location = New System.Drawing.Point(280, 21)
        Me.btnUserGas7.Name = "btnUserGas7"
        Me.btnUserGas7.Size = New System.Drawing.Size(47, 23)
        Me.btnUserGas7.TabIndex = 2
        Me.btnUserGas7.Text = "Edit"
        Me.btnUserGas7.UseVisualStyleBackColor = True
        'nudMolecularWeightUserGas7
        Me.nudMolecularWeightUserGas7.DecimalPlaces = 3
        Me.nudMolecularWeightUserGas7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMolecularWeightUserGas7.Location = New System.Drawing.Point(146, 54)
        Me.nudMolecularWeightUserGas7.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudMolecularWeightUserGas7.Name = "nudMolecularWeightUserGas7"
        Me.nudMolecularWeightUserGas7.Size = New System.Drawing.Size(90, 20)
        Me.nudMolecularWeightUserGas7.TabIndex = 4
        'lblViscosityInterceptUnitUserGas7
        Me.lblViscosityInterceptUnitUserGas7.AutoSize = True
        Me.lblViscosityInterceptUnitUserGas7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUnitUserGas7.Location = New System.Drawing.Point(250, 121)
        Me.lblViscosityInterceptUnitUserGas7.Name = "lblViscosityInterceptUnitUserGas7"
        Me.lblViscosityInterceptUnitUserGas7.Size = New System.Drawing.Size(53, 14)
        Me.lblViscosityInterceptUnitUserGas7.TabIndex = 11
        Me.lblViscosityInterceptUnitUserGas7.Text = "µP @ 0°C"
        'lblViscositycoefficientUnitUserGas7
        Me.lblViscositycoefficientUnitUserGas7.AutoSize = True
        Me.lblViscositycoefficientUnitUserGas7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUnitUserGas7.Location = New System.Drawing.Point(250, 89)
        Me.lblViscositycoefficientUnitUserGas7.Name = "lblViscositycoefficientUnitUserGas7"
        Me.lblViscositycoefficientUnitUserGas7.Size = New System.Drawing.Size(33, 14)
        Me.lblViscositycoefficientUnitUserGas7.TabIndex = 8
        Me.lblViscositycoefficientUnitUserGas7.Text = "µP/°C"
        'lblMolecularUnitUserGas7
        Me.lblMolecularUnitUserGas7.AutoSize = True
        Me.lblMolecularUnitUserGas7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularUnitUserGas7.Location = New System.Drawing.Point(250, 57)
        Me.lblMolecularUnitUserGas7.Name = "lblMolecularUnitUserGas7"
        Me.lblMolecularUnitUserGas7.Size = New System.Drawing.Size(38, 14)
        Me.lblMolecularUnitUserGas7.TabIndex = 5
        Me.lblMolecularUnitUserGas7.Text = "g/mole"
        'nudViscosityInterceptUserGas7
        Me.nudViscosityInterceptUserGas7.DecimalPlaces = 3
        Me.nudViscosityInterceptUserGas7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityInterceptUserGas7.Location = New System.Drawing.Point(146, 118)
        Me.nudViscosityInterceptUserGas7.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityInterceptUserGas7.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityInterceptUserGas7.Name = "nudViscosityInterceptUserGas7"
        Me.nudViscosityInterceptUserGas7.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityInterceptUserGas7.TabIndex = 10
        'nudViscosityCoEfficientUserGas7
        Me.nudViscosityCoEfficientUserGas7.DecimalPlaces = 3
        Me.nudViscosityCoEfficientUserGas7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityCoEfficientUserGas7.Location = New System.Drawing.Point(146, 86)
        Me.nudViscosityCoEfficientUserGas7.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityCoEfficientUserGas7.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityCoEfficientUserGas7.Name = "nudViscosityCoEfficientUserGas7"
        Me.nudViscosityCoEfficientUserGas7.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityCoEfficientUserGas7.TabIndex = 7
        'lblViscosityInterceptUserGas7
        Me.lblViscosityInterceptUserGas7.AutoSize = True
        Me.lblViscosityInterceptUserGas7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUserGas7.Location = New System.Drawing.Point(24, 121)
        Me.lblViscosityInterceptUserGas7.Name = "lblViscosityInterceptUserGas7"
        Me.lblViscosityInterceptUserGas7.Size = New System.Drawing.Size(97, 14)
        Me.lblViscosityInterceptUserGas7.TabIndex = 9
        Me.lblViscosityInterceptUserGas7.Text = "Viscosity Intercept"
        'lblViscositycoefficientUserGas7
        Me.lblViscositycoefficientUserGas7.AutoSize = True
        Me.lblViscositycoefficientUserGas7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUserGas7.Location = New System.Drawing.Point(24, 89)
        Me.lblViscositycoefficientUserGas7.Name = "lblViscositycoefficientUserGas7"
        Me.lblViscositycoefficientUserGas7.Size = New System.Drawing.Size(111, 14)
        Me.lblViscositycoefficientUserGas7.TabIndex = 6
        Me.lblViscositycoefficientUserGas7.Text = "Viscosity Co-Efficient"
        'lblMolecularWeightUserGas7
        Me.lblMolecularWeightUserGas7.AutoSize = True
        Me.lblMolecularWeightUserGas7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularWeightUserGas7.Location = New System.Drawing.Point(24, 57)
        Me.lblMolecularWeightUserGas7.Name = "lblMolecularWeightUserGas7"
        Me.lblMolecularWeightUserGas7.Size = New System.Drawing.Size(89, 14)
        Me.lblMolecularWeightUserGas7.TabIndex = 3
        Me.lblMolecularWeightUserGas7.Text = "Molecular Weight"
        'CboSelectGasUserGas7
        Me.CboSelectGasUserGas7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSelectGasUserGas7.FormattingEnabled = True
        Me.CboSelectGasUserGas7.Location = New System.Drawing.Point(116, 21)
        Me.CboSelectGasUserGas7.MaxLength = 200
        Me.CboSelectGasUserGas7.Name = "CboSelectGasUserGas7"
        Me.CboSelectGasUserGas7.Size = New System.Drawing.Size(155, 22)
        Me.CboSelectGasUserGas7.TabIndex = 1
        'gbUserGas6
        Me.gbUserGas6.Controls.Add(Me.lblSelectGasUserGas6)
        Me.gbUserGas6.Controls.Add(Me.btnUserGas6)
        Me.gbUserGas6.Controls.Add(Me.nudMolecularWeightUserGas6)
        Me.gbUserGas6.Controls.Add(Me.lblViscosityInterceptUnitUserGas6)
        Me.gbUserGas6.Controls.Add(Me.lblViscositycoefficientUnitUserGas6)
        Me.gbUserGas6.Controls.Add(Me.lblMolecularUnitUserGas6)
        Me.gbUserGas6.Controls.Add(Me.nudViscosityInterceptUserGas6)
        Me.gbUserGas6.Controls.Add(Me.nudViscosityCoEfficientUserGas6)
        Me.gbUserGas6.Controls.Add(Me.lblViscosityInterceptUserGas6)
        Me.gbUserGas6.Controls.Add(Me.lblViscositycoefficientUserGas6)
        Me.gbUserGas6.Controls.Add(Me.lblMolecularWeightUserGas6)
        Me.gbUserGas6.Controls.Add(Me.CboSelectGasUserGas6)
        Me.gbUserGas6.Location = New System.Drawing.Point(0, 797)
        Me.gbUserGas6.Name = "gbUserGas6"
        Me.gbUserGas6.Size = New System.Drawing.Size(336, 153)
        Me.gbUserGas6.TabIndex = 5
        Me.gbUserGas6.TabStop = False
        Me.gbUserGas6.Text = "UserGas #6"
        'lblSelectGasUserGas6
        Me.lblSelectGasUserGas6.AutoSize = True
        Me.lblSelectGasUserGas6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectGasUserGas6.Location = New System.Drawing.Point(24, 21)
        Me.lblSelectGasUserGas6.Name = "lblSelectGasUserGas6"
        Me.lblSelectGasUserGas6.Size = New System.Drawing.Size(60, 14)
        Me.lblSelectGasUserGas6.TabIndex = 0
        Me.lblSelectGasUserGas6.Text = "Select Gas"
        'btnUserGas6
        Me.btnUserGas6.Location = New System.Drawing.Point(280, 17)
        Me.btnUserGas6.Name = "btnUserGas6"
        Me.btnUserGas6.Size = New System.Drawing.Size(47, 23)
        Me.btnUserGas6.TabIndex = 2
        Me.btnUserGas6.Text = "Edit"
        Me.btnUserGas6.UseVisualStyleBackColor = True
        'nudMolecularWeightUserGas6
        Me.nudMolecularWeightUserGas6.DecimalPlaces = 3
        Me.nudMolecularWeightUserGas6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMolecularWeightUserGas6.Location = New System.Drawing.Point(146, 52)
        Me.nudMolecularWeightUserGas6.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudMolecularWeightUserGas6.Name = "nudMolecularWeightUserGas6"
        Me.nudMolecularWeightUserGas6.Size = New System.Drawing.Size(90, 20)
        Me.nudMolecularWeightUserGas6.TabIndex = 4
        'lblViscosityInterceptUnitUserGas6
        Me.lblViscosityInterceptUnitUserGas6.AutoSize = True
        Me.lblViscosityInterceptUnitUserGas6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUnitUserGas6.Location = New System.Drawing.Point(250, 123)
        Me.lblViscosityInterceptUnitUserGas6.Name = "lblViscosityInterceptUnitUserGas6"
        Me.lblViscosityInterceptUnitUserGas6.Size = New System.Drawing.Size(53, 14)
        Me.lblViscosityInterceptUnitUserGas6.TabIndex = 11
        Me.lblViscosityInterceptUnitUserGas6.Text = "µP @ 0°C"
        'lblViscositycoefficientUnitUserGas6
        Me.lblViscositycoefficientUnitUserGas6.AutoSize = True
        Me.lblViscositycoefficientUnitUserGas6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUnitUserGas6.Location = New System.Drawing.Point(250, 89)
        Me.lblViscositycoefficientUnitUserGas6.Name = "lblViscositycoefficientUnitUserGas6"
        Me.lblViscositycoefficientUnitUserGas6.Size = New System.Drawing.Size(33, 14)
        Me.lblViscositycoefficientUnitUserGas6.TabIndex = 8
        Me.lblViscositycoefficientUnitUserGas6.Text = "µP/°C"
        'lblMolecularUnitUserGas6
        Me.lblMolecularUnitUserGas6.AutoSize = True
        Me.lblMolecularUnitUserGas6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularUnitUserGas6.Location = New System.Drawing.Point(250, 55)
        Me.lblMolecularUnitUserGas6.Name = "lblMolecularUnitUserGas6"
        Me.lblMolecularUnitUserGas6.Size = New System.Drawing.Size(38, 14)
        Me.lblMolecularUnitUserGas6.TabIndex = 5
        Me.lblMolecularUnitUserGas6.Text = "g/mole"
        'nudViscosityInterceptUserGas6
        Me.nudViscosityInterceptUserGas6.DecimalPlaces = 3
        Me.nudViscosityInterceptUserGas6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityInterceptUserGas6.Location = New System.Drawing.Point(146, 120)
        Me.nudViscosityInterceptUserGas6.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityInterceptUserGas6.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityInterceptUserGas6.Name = "nudViscosityInterceptUserGas6"
        Me.nudViscosityInterceptUserGas6.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityInterceptUserGas6.TabIndex = 10
        'nudViscosityCoEfficientUserGas6
        Me.nudViscosityCoEfficientUserGas6.DecimalPlaces = 3
        Me.nudViscosityCoEfficientUserGas6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityCoEfficientUserGas6.Location = New System.Drawing.Point(146, 86)
        Me.nudViscosityCoEfficientUserGas6.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityCoEfficientUserGas6.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityCoEfficientUserGas6.Name = "nudViscosityCoEfficientUserGas6"
        Me.nudViscosityCoEfficientUserGas6.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityCoEfficientUserGas6.TabIndex = 7
        'lblViscosityInterceptUserGas6
        Me.lblViscosityInterceptUserGas6.AutoSize = True
        Me.lblViscosityInterceptUserGas6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUserGas6.Location = New System.Drawing.Point(24, 123)
        Me.lblViscosityInterceptUserGas6.Name = "lblViscosityInterceptUserGas6"
        Me.lblViscosityInterceptUserGas6.Size = New System.Drawing.Size(97, 14)
        Me.lblViscosityInterceptUserGas6.TabIndex = 9
        Me.lblViscosityInterceptUserGas6.Text = "Viscosity Intercept"
        'lblViscositycoefficientUserGas6
        Me.lblViscositycoefficientUserGas6.AutoSize = True
        Me.lblViscositycoefficientUserGas6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUserGas6.Location = New System.Drawing.Point(24, 89)
        Me.lblViscositycoefficientUserGas6.Name = "lblViscositycoefficientUserGas6"
        Me.lblViscositycoefficientUserGas6.Size = New System.Drawing.Size(111, 14)
        Me.lblViscositycoefficientUserGas6.TabIndex = 6
        Me.lblViscositycoefficientUserGas6.Text = "Viscosity Co-Efficient"
        'lblMolecularWeightUserGas6
        Me.lblMolecularWeightUserGas6.AutoSize = True
        Me.lblMolecularWeightUserGas6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularWeightUserGas6.Location = New System.Drawing.Point(24, 55)
        Me.lblMolecularWeightUserGas6.Name = "lblMolecularWeightUserGas6"
        Me.lblMolecularWeightUserGas6.Size = New System.Drawing.Size(89, 14)
        Me.lblMolecularWeightUserGas6.TabIndex = 3
        Me.lblMolecularWeightUserGas6.Text = "Molecular Weight"
        'CboSelectGasUserGas6
        Me.CboSelectGasUserGas6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSelectGasUserGas6.FormattingEnabled = True
        Me.CboSelectGasUserGas6.Location = New System.Drawing.Point(116, 17)
        Me.CboSelectGasUserGas6.MaxLength = 200
        Me.CboSelectGasUserGas6.Name = "CboSelectGasUserGas6"
        Me.CboSelectGasUserGas6.Size = New System.Drawing.Size(155, 22)
        Me.CboSelectGasUserGas6.TabIndex = 1
        'gbUserGas4
        Me.gbUserGas4.Controls.Add(Me.lblSelectGasUserGas4)
        Me.gbUserGas4.Controls.Add(Me.btnUserGas4)
        Me.gbUserGas4.Controls.Add(Me.lblViscosityInterceptUnitUserGas4)
        Me.gbUserGas4.Controls.Add(Me.lblViscositycoefficientUnitUserGas4)
        Me.gbUserGas4.Controls.Add(Me.lblMolecularUnitUserGas4)
        Me.gbUserGas4.Controls.Add(Me.nudViscosityInterceptUserGas4)
        Me.gbUserGas4.Controls.Add(Me.nudViscosityCoEfficientUserGas4)
        Me.gbUserGas4.Controls.Add(Me.nudMolecularWeightUserGas4)
        Me.gbUserGas4.Controls.Add(Me.lblViscosityInterceptUserGas4)
        Me.gbUserGas4.Controls.Add(Me.lblViscositycoefficientUserGas4)
        Me.gbUserGas4.Controls.Add(Me.lblMolecularWeightUserGas4)
        Me.gbUserGas4.Controls.Add(Me.CboSelectGasUserGas4)
        Me.gbUserGas4.Location = New System.Drawing.Point(3, 477)
        Me.gbUserGas4.Name = "gbUserGas4"
        Me.gbUserGas4.Size = New System.Drawing.Size(336, 153)
        Me.gbUserGas4.TabIndex = 3
        Me.gbUserGas4.TabStop = False
        Me.gbUserGas4.Text = "UserGas #4"
        'lblSelectGasUserGas4
        Me.lblSelectGasUserGas4.AutoSize = True
        Me.lblSelectGasUserGas4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectGasUserGas4.Location = New System.Drawing.Point(24, 25)
        Me.lblSelectGasUserGas4.Name = "lblSelectGasUserGas4"
        Me.lblSelectGasUserGas4.Size = New System.Drawing.Size(60, 14)
        Me.lblSelectGasUserGas4.TabIndex = 0
        Me.lblSelectGasUserGas4.Text = "Select Gas"
        'btnUserGas4
        Me.btnUserGas4.Location = New System.Drawing.Point(280, 21)
        Me.btnUserGas4.Name = "btnUserGas4"
        Me.btnUserGas4.Size = New System.Drawing.Size(47, 23)
        Me.btnUserGas4.TabIndex = 2
        Me.btnUserGas4.Text = "Edit"
        Me.btnUserGas4.UseVisualStyleBackColor = True
        'lblViscosityInterceptUnitUserGas4
        Me.lblViscosityInterceptUnitUserGas4.AutoSize = True
        Me.lblViscosityInterceptUnitUserGas4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUnitUserGas4.Location = New System.Drawing.Point(250, 121)
        Me.lblViscosityInterceptUnitUserGas4.Name = "lblViscosityInterceptUnitUserGas4"
        Me.lblViscosityInterceptUnitUserGas4.Size = New System.Drawing.Size(53, 14)
        Me.lblViscosityInterceptUnitUserGas4.TabIndex = 11
        Me.lblViscosityInterceptUnitUserGas4.Text = "µP @ 0°C"
        'lblViscositycoefficientUnitUserGas4
        Me.lblViscositycoefficientUnitUserGas4.AutoSize = True
        Me.lblViscositycoefficientUnitUserGas4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUnitUserGas4.Location = New System.Drawing.Point(250, 89)
        Me.lblViscositycoefficientUnitUserGas4.Name = "lblViscositycoefficientUnitUserGas4"
        Me.lblViscositycoefficientUnitUserGas4.Size = New System.Drawing.Size(33, 14)
        Me.lblViscositycoefficientUnitUserGas4.TabIndex = 8
        Me.lblViscositycoefficientUnitUserGas4.Text = "µP/°C"
        'lblMolecularUnitUserGas4
        Me.lblMolecularUnitUserGas4.AutoSize = True
        Me.lblMolecularUnitUserGas4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularUnitUserGas4.Location = New System.Drawing.Point(250, 57)
        Me.lblMolecularUnitUserGas4.Name = "lblMolecularUnitUserGas4"
        Me.lblMolecularUnitUserGas4.Size = New System.Drawing.Size(38, 14)
        Me.lblMolecularUnitUserGas4.TabIndex = 5
        Me.lblMolecularUnitUserGas4.Text = "g/mole"
        'nudViscosityInterceptUserGas4
        Me.nudViscosityInterceptUserGas4.DecimalPlaces = 3
        Me.nudViscosityInterceptUserGas4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityInterceptUserGas4.Location = New System.Drawing.Point(146, 118)
        Me.nudViscosityInterceptUserGas4.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityInterceptUserGas4.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityInterceptUserGas4.Name = "nudViscosityInterceptUserGas4"
        Me.nudViscosityInterceptUserGas4.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityInterceptUserGas4.TabIndex = 10
        'nudViscosityCoEfficientUserGas4
        Me.nudViscosityCoEfficientUserGas4.DecimalPlaces = 3
        Me.nudViscosityCoEfficientUserGas4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityCoEfficientUserGas4.Location = New System.Drawing.Point(146, 86)
        Me.nudViscosityCoEfficientUserGas4.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityCoEfficientUserGas4.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityCoEfficientUserGas4.Name = "nudViscosityCoEfficientUserGas4"
        Me.nudViscosityCoEfficientUserGas4.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityCoEfficientUserGas4.TabIndex = 7
        'nudMolecularWeightUserGas4
        Me.nudMolecularWeightUserGas4.DecimalPlaces = 3
        Me.nudMolecularWeightUserGas4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMolecularWeightUserGas4.Location = New System.Drawing.Point(146, 54)
        Me.nudMolecularWeightUserGas4.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudMolecularWeightUserGas4.Name = "nudMolecularWeightUserGas4"
        Me.nudMolecularWeightUserGas4.Size = New System.Drawing.Size(90, 20)
        Me.nudMolecularWeightUserGas4.TabIndex = 4
        'lblViscosityInterceptUserGas4
        Me.lblViscosityInterceptUserGas4.AutoSize = True
        Me.lblViscosityInterceptUserGas4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUserGas4.Location = New System.Drawing.Point(24, 121)
        Me.lblViscosityInterceptUserGas4.Name = "lblViscosityInterceptUserGas4"
        Me.lblViscosityInterceptUserGas4.Size = New System.Drawing.Size(97, 14)
        Me.lblViscosityInterceptUserGas4.TabIndex = 9
        Me.lblViscosityInterceptUserGas4.Text = "Viscosity Intercept"
        'lblViscositycoefficientUserGas4
        Me.lblViscositycoefficientUserGas4.AutoSize = True
        Me.lblViscositycoefficientUserGas4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUserGas4.Location = New System.Drawing.Point(24, 89)
        Me.lblViscositycoefficientUserGas4.Name = "lblViscositycoefficientUserGas4"
        Me.lblViscositycoefficientUserGas4.Size = New System.Drawing.Size(111, 14)
        Me.lblViscositycoefficientUserGas4.TabIndex = 6
        Me.lblViscositycoefficientUserGas4.Text = "Viscosity Co-Efficient"
        'lblMolecularWeightUserGas4
        Me.lblMolecularWeightUserGas4.AutoSize = True
        Me.lblMolecularWeightUserGas4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularWeightUserGas4.Location = New System.Drawing.Point(24, 57)
        Me.lblMolecularWeightUserGas4.Name = "lblMolecularWeightUserGas4"
        Me.lblMolecularWeightUserGas4.Size = New System.Drawing.Size(89, 14)
        Me.lblMolecularWeightUserGas4.TabIndex = 3
        Me.lblMolecularWeightUserGas4.Text = "Molecular Weight"
        'CboSelectGasUserGas4
        Me.CboSelectGasUserGas4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSelectGasUserGas4.FormattingEnabled = True
        Me.CboSelectGasUserGas4.Location = New System.Drawing.Point(116, 21)
        Me.CboSelectGasUserGas4.MaxLength = 200
        Me.CboSelectGasUserGas4.Name = "CboSelectGasUserGas4"
        Me.CboSelectGasUserGas4.Size = New System.Drawing.Size(155, 22)
        Me.CboSelectGasUserGas4.TabIndex = 1
        'gbUserGas3
        Me.gbUserGas3.Controls.Add(Me.lblSelectGasUserGas3)
        Me.gbUserGas3.Controls.Add(Me.btnUserGas3)
        Me.gbUserGas3.Controls.Add(Me.lblViscosityInterceptUnitUserGas3)
        Me.gbUserGas3.Controls.Add(Me.lblViscositycoefficientUnitUserGas3)
        Me.gbUserGas3.Controls.Add(Me.lblMolecularUnitUserGas3)
        Me.gbUserGas3.Controls.Add(Me.nudViscosityInterceptUserGas3)
        Me.gbUserGas3.Controls.Add(Me.nudViscosityCoEfficientUserGas3)
        Me.gbUserGas3.Controls.Add(Me.nudMolecularWeightUserGas3)
        Me.gbUserGas3.Controls.Add(Me.lblViscosityInterceptUserGas3)
        Me.gbUserGas3.Controls.Add(Me.lblViscositycoefficientUserGas3)
        Me.gbUserGas3.Controls.Add(Me.lblMolecularWeightUserGas3)
        Me.gbUserGas3.Controls.Add(Me.CboSelectGasUserGas3)
        Me.gbUserGas3.Location = New System.Drawing.Point(3, 317)
        Me.gbUserGas3.Name = "gbUserGas3"
        Me.gbUserGas3.Size = New System.Drawing.Size(336, 153)
        Me.gbUserGas3.TabIndex = 2
        Me.gbUserGas3.TabStop = False
        Me.gbUserGas3.Text = "UserGas #3"
        'lblSelectGasUserGas3
        Me.lblSelectGasUserGas3.AutoSize = True
        Me.lblSelectGasUserGas3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectGasUserGas3.Location = New System.Drawing.Point(24, 21)
        Me.lblSelectGasUserGas3.Name = "lblSelectGasUserGas3"
        Me.lblSelectGasUserGas3.Size = New System.Drawing.Size(60, 14)
        Me.lblSelectGasUserGas3.TabIndex = 0
        Me.lblSelectGasUserGas3.Text = "Select Gas"
        'btnUserGas3
        Me.btnUserGas3.Location = New System.Drawing.Point(280, 17)
        Me.btnUserGas3.Name = "btnUserGas3"
        Me.btnUserGas3.Size = New System.Drawing.Size(47, 23)
        Me.btnUserGas3.TabIndex = 2
        Me.btnUserGas3.Text = "Edit"
        Me.btnUserGas3.UseVisualStyleBackColor = True
        'lblViscosityInterceptUnitUserGas3
        Me.lblViscosityInterceptUnitUserGas3.AutoSize = True
        Me.lblViscosityInterceptUnitUserGas3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUnitUserGas3.Location = New System.Drawing.Point(250, 117)
        Me.lblViscosityInterceptUnitUserGas3.Name = "lblViscosityInterceptUnitUserGas3"
        Me.lblViscosityInterceptUnitUserGas3.Size = New System.Drawing.Size(53, 14)
        Me.lblViscosityInterceptUnitUserGas3.TabIndex = 11
        Me.lblViscosityInterceptUnitUserGas3.Text = "µP @ 0°C"
        'lblViscositycoefficientUnitUserGas3
        Me.lblViscositycoefficientUnitUserGas3.AutoSize = True
        Me.lblViscositycoefficientUnitUserGas3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUnitUserGas3.Location = New System.Drawing.Point(250, 85)
        Me.lblViscositycoefficientUnitUserGas3.Name = "lblViscositycoefficientUnitUserGas3"
        Me.lblViscositycoefficientUnitUserGas3.Size = New System.Drawing.Size(33, 14)
        Me.lblViscositycoefficientUnitUserGas3.TabIndex = 8
        Me.lblViscositycoefficientUnitUserGas3.Text = "µP/°C"
        'lblMolecularUnitUserGas3
        Me.lblMolecularUnitUserGas3.AutoSize = True
        Me.lblMolecularUnitUserGas3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularUnitUserGas3.Location = New System.Drawing.Point(250, 53)
        Me.lblMolecularUnitUserGas3.Name = "lblMolecularUnitUserGas3"
        Me.lblMolecularUnitUserGas3.Size = New System.Drawing.Size(38, 14)
        Me.lblMolecularUnitUserGas3.TabIndex = 5
        Me.lblMolecularUnitUserGas3.Text = "g/mole"
        'nudViscosityInterceptUserGas3
        Me.nudViscosityInterceptUserGas3.DecimalPlaces = 3
        Me.nudViscosityInterceptUserGas3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityInterceptUserGas3.Location = New System.Drawing.Point(146, 117)
        Me.nudViscosityInterceptUserGas3.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityInterceptUserGas3.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityInterceptUserGas3.Name = "nudViscosityInterceptUserGas3"
        Me.nudViscosityInterceptUserGas3.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityInterceptUserGas3.TabIndex = 10
        'nudViscosityCoEfficientUserGas3
        Me.nudViscosityCoEfficientUserGas3.DecimalPlaces = 3
        Me.nudViscosityCoEfficientUserGas3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityCoEfficientUserGas3.Location = New System.Drawing.Point(146, 84)
        Me.nudViscosityCoEfficientUserGas3.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityCoEfficientUserGas3.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityCoEfficientUserGas3.Name = "nudViscosityCoEfficientUserGas3"
        Me.nudViscosityCoEfficientUserGas3.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityCoEfficientUserGas3.TabIndex = 7
        'nudMolecularWeightUserGas3
        Me.nudMolecularWeightUserGas3.DecimalPlaces = 3
        Me.nudMolecularWeightUserGas3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMolecularWeightUserGas3.Location = New System.Drawing.Point(146, 51)
        Me.nudMolecularWeightUserGas3.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudMolecularWeightUserGas3.Name = "nudMolecularWeightUserGas3"
        Me.nudMolecularWeightUserGas3.Size = New System.Drawing.Size(90, 20)
        Me.nudMolecularWeightUserGas3.TabIndex = 4
        'lblViscosityInterceptUserGas3
        Me.lblViscosityInterceptUserGas3.AutoSize = True
        Me.lblViscosityInterceptUserGas3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUserGas3.Location = New System.Drawing.Point(24, 123)
        Me.lblViscosityInterceptUserGas3.Name = "lblViscosityInterceptUserGas3"
        Me.lblViscosityInterceptUserGas3.Size = New System.Drawing.Size(97, 14)
        Me.lblViscosityInterceptUserGas3.TabIndex = 9
        Me.lblViscosityInterceptUserGas3.Text = "Viscosity Intercept"
        'lblViscositycoefficientUserGas3
        Me.lblViscositycoefficientUserGas3.AutoSize = True
        Me.lblViscositycoefficientUserGas3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUserGas3.Location = New System.Drawing.Point(24, 89)
        Me.lblViscositycoefficientUserGas3.Name = "lblViscositycoefficientUserGas3"
        Me.lblViscositycoefficientUserGas3.Size = New System.Drawing.Size(111, 14)
        Me.lblViscositycoefficientUserGas3.TabIndex = 6
        Me.lblViscositycoefficientUserGas3.Text = "Viscosity Co-Efficient"
        'lblMolecularWeightUserGas3
        Me.lblMolecularWeightUserGas3.AutoSize = True
        Me.lblMolecularWeightUserGas3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularWeightUserGas3.Location = New System.Drawing.Point(24, 55)
        Me.lblMolecularWeightUserGas3.Name = "lblMolecularWeightUserGas3"
        Me.lblMolecularWeightUserGas3.Size = New System.Drawing.Size(89, 14)
        Me.lblMolecularWeightUserGas3.TabIndex = 3
        Me.lblMolecularWeightUserGas3.Text = "Molecular Weight"
        'CboSelectGasUserGas3
        Me.CboSelectGasUserGas3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSelectGasUserGas3.FormattingEnabled = True
        Me.CboSelectGasUserGas3.Location = New System.Drawing.Point(116, 17)
        Me.CboSelectGasUserGas3.MaxLength = 200
        Me.CboSelectGasUserGas3.Name = "CboSelectGasUserGas3"
        Me.CboSelectGasUserGas3.Size = New System.Drawing.Size(155, 22)
        Me.CboSelectGasUserGas3.TabIndex = 1
        'gbUserGas2
        Me.gbUserGas2.Controls.Add(Me.lblViscositycoefficientUnitUserGas2)
        Me.gbUserGas2.Controls.Add(Me.lblMolecularUnitUserGas2)
        Me.gbUserGas2.Controls.Add(Me.lblViscosityInterceptUserGas2)
        Me.gbUserGas2.Controls.Add(Me.lblViscosityInterceptUnitUserGas2)
        Me.gbUserGas2.Controls.Add(Me.lblViscositycoefficientUserGas2)
        Me.gbUserGas2.Controls.Add(Me.nudMolecularWeightUserGas2)
        Me.gbUserGas2.Controls.Add(Me.lblMolecularWeightUserGas2)
        Me.gbUserGas2.Controls.Add(Me.lblSelectGasUserGas2)
        Me.gbUserGas2.Controls.Add(Me.nudViscosityCoEfficientUserGas2)
        Me.gbUserGas2.Controls.Add(Me.nudViscosityInterceptUserGas2)
        Me.gbUserGas2.Controls.Add(Me.CboSelectGasUserGas2)
        Me.gbUserGas2.Controls.Add(Me.btnUserGas2)
        Me.gbUserGas2.Location = New System.Drawing.Point(3, 162)
        Me.gbUserGas2.Name = "gbUserGas2"
        Me.gbUserGas2.Size = New System.Drawing.Size(336, 148)
        Me.gbUserGas2.TabIndex = 1
        Me.gbUserGas2.TabStop = False
        Me.gbUserGas2.Text = "UserGas #2"
        'lblViscositycoefficientUnitUserGas2
        Me.lblViscositycoefficientUnitUserGas2.AutoSize = True
        Me.lblViscositycoefficientUnitUserGas2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUnitUserGas2.Location = New System.Drawing.Point(250, 87)
        Me.lblViscositycoefficientUnitUserGas2.Name = "lblViscositycoefficientUnitUserGas2"
        Me.lblViscositycoefficientUnitUserGas2.Size = New System.Drawing.Size(33, 14)
        Me.lblViscositycoefficientUnitUserGas2.TabIndex = 8
        Me.lblViscositycoefficientUnitUserGas2.Text = "µP/°C"
        'lblMolecularUnitUserGas2
        Me.lblMolecularUnitUserGas2.AutoSize = True
        Me.lblMolecularUnitUserGas2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularUnitUserGas2.Location = New System.Drawing.Point(250, 54)
        Me.lblMolecularUnitUserGas2.Name = "lblMolecularUnitUserGas2"
        Me.lblMolecularUnitUserGas2.Size = New System.Drawing.Size(38, 14)
        Me.lblMolecularUnitUserGas2.TabIndex = 5
        Me.lblMolecularUnitUserGas2.Text = "g/mole"
        'lblViscosityInterceptUserGas2
        Me.lblViscosityInterceptUserGas2.AutoSize = True
        Me.lblViscosityInterceptUserGas2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUserGas2.Location = New System.Drawing.Point(24, 120)
        Me.lblViscosityInterceptUserGas2.Name = "lblViscosityInterceptUserGas2"
        Me.lblViscosityInterceptUserGas2.Size = New System.Drawing.Size(97, 14)
        Me.lblViscosityInterceptUserGas2.TabIndex = 9
        Me.lblViscosityInterceptUserGas2.Text = "Viscosity Intercept"
        'lblViscosityInterceptUnitUserGas2
        Me.lblViscosityInterceptUnitUserGas2.AutoSize = True
        Me.lblViscosityInterceptUnitUserGas2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUnitUserGas2.Location = New System.Drawing.Point(250, 120)
        Me.lblViscosityInterceptUnitUserGas2.Name = "lblViscosityInterceptUnitUserGas2"
        Me.lblViscosityInterceptUnitUserGas2.Size = New System.Drawing.Size(53, 14)
        Me.lblViscosityInterceptUnitUserGas2.TabIndex = 11
        Me.lblViscosityInterceptUnitUserGas2.Text = "µP @ 0°C"
        'lblViscositycoefficientUserGas2
        Me.lblViscositycoefficientUserGas2.AutoSize = True
        Me.lblViscositycoefficientUserGas2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUserGas2.Location = New System.Drawing.Point(23, 87)
        Me.lblViscositycoefficientUserGas2.Name = "lblViscositycoefficientUserGas2"
        Me.lblViscositycoefficientUserGas2.Size = New System.Drawing.Size(111, 14)
        Me.lblViscositycoefficientUserGas2.TabIndex = 6
        Me.lblViscositycoefficientUserGas2.Text = "Viscosity Co-Efficient"
        'nudMolecularWeightUserGas2
        Me.nudMolecularWeightUserGas2.DecimalPlaces = 3
        Me.nudMolecularWeightUserGas2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMolecularWeightUserGas2.Location = New System.Drawing.Point(148, 51)
        Me.nudMolecularWeightUserGas2.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudMolecularWeightUserGas2.Name = "nudMolecularWeightUserGas2"
        Me.nudMolecularWeightUserGas2.Size = New System.Drawing.Size(90, 20)
        Me.nudMolecularWeightUserGas2.TabIndex = 4
        'lblMolecularWeightUserGas2
        Me.lblMolecularWeightUserGas2.AutoSize = True
        Me.lblMolecularWeightUserGas2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularWeightUserGas2.Location = New System.Drawing.Point(24, 54)
        Me.lblMolecularWeightUserGas2.Name = "lblMolecularWeightUserGas2"
        Me.lblMolecularWeightUserGas2.Size = New System.Drawing.Size(89, 14)
        Me.lblMolecularWeightUserGas2.TabIndex = 3
        Me.lblMolecularWeightUserGas2.Text = "Molecular Weight"
        'lblSelectGasUserGas2
        Me.lblSelectGasUserGas2.AutoSize = True
        Me.lblSelectGasUserGas2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectGasUserGas2.Location = New System.Drawing.Point(24, 21)
        Me.lblSelectGasUserGas2.Name = "lblSelectGasUserGas2"
        Me.lblSelectGasUserGas2.Size = New System.Drawing.Size(60, 14)
        Me.lblSelectGasUserGas2.TabIndex = 0
        Me.lblSelectGasUserGas2.Text = "Select Gas"
        'nudViscosityCoEfficientUserGas2
        Me.nudViscosityCoEfficientUserGas2.DecimalPlaces = 3
        Me.nudViscosityCoEfficientUserGas2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityCoEfficientUserGas2.Location = New System.Drawing.Point(148, 84)
        Me.nudViscosityCoEfficientUserGas2.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityCoEfficientUserGas2.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityCoEfficientUserGas2.Name = "nudViscosityCoEfficientUserGas2"
        Me.nudViscosityCoEfficientUserGas2.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityCoEfficientUserGas2.TabIndex = 7
        'nudViscosityInterceptUserGas2
        Me.nudViscosityInterceptUserGas2.DecimalPlaces = 3
        Me.nudViscosityInterceptUserGas2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityInterceptUserGas2.Location = New System.Drawing.Point(148, 117)
        Me.nudViscosityInterceptUserGas2.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityInterceptUserGas2.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityInterceptUserGas2.Name = "nudViscosityInterceptUserGas2"
        Me.nudViscosityInterceptUserGas2.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityInterceptUserGas2.TabIndex = 10
        'CboSelectGasUserGas2
        Me.CboSelectGasUserGas2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSelectGasUserGas2.FormattingEnabled = True
        Me.CboSelectGasUserGas2.Location = New System.Drawing.Point(116, 17)
        Me.CboSelectGasUserGas2.MaxLength = 200
        Me.CboSelectGasUserGas2.Name = "CboSelectGasUserGas2"
        Me.CboSelectGasUserGas2.Size = New System.Drawing.Size(155, 22)
        Me.CboSelectGasUserGas2.TabIndex = 1
        'btnUserGas2
        Me.btnUserGas2.Location = New System.Drawing.Point(280, 17)
        Me.btnUserGas2.Name = "btnUserGas2"
        Me.btnUserGas2.Size = New System.Drawing.Size(47, 23)
        Me.btnUserGas2.TabIndex = 2
        Me.btnUserGas2.Text = "Edit"
        Me.btnUserGas2.UseVisualStyleBackColor = True
        'gbUserGas1
        Me.gbUserGas1.Controls.Add(Me.btnUserGas1)
        Me.gbUserGas1.Controls.Add(Me.lblViscosityInterceptUnitUserGas1)
        Me.gbUserGas1.Controls.Add(Me.lblViscositycoefficientUnitUserGas1)
        Me.gbUserGas1.Controls.Add(Me.lblMolecularUnitUserGas1)
        Me.gbUserGas1.Controls.Add(Me.nudViscosityInterceptUserGas1)
        Me.gbUserGas1.Controls.Add(Me.nudViscosityCoEfficientUserGas1)
        Me.gbUserGas1.Controls.Add(Me.nudMolecularWeightUserGas1)
        Me.gbUserGas1.Controls.Add(Me.lblViscosityInterceptUserGas1)
        Me.gbUserGas1.Controls.Add(Me.lblViscositycoefficientUserGas1)
        Me.gbUserGas1.Controls.Add(Me.lblMolecularWeightUserGas1)
        Me.gbUserGas1.Controls.Add(Me.CboSelectGasUserGas1)
        Me.gbUserGas1.Controls.Add(Me.lblSelectGasUserGas1)
        Me.gbUserGas1.Location = New System.Drawing.Point(3, 6)
        Me.gbUserGas1.Name = "gbUserGas1"
        Me.gbUserGas1.Size = New System.Drawing.Size(336, 149)
        Me.gbUserGas1.TabIndex = 0
        Me.gbUserGas1.TabStop = False
        Me.gbUserGas1.Text = "UserGas #1"
        'btnUserGas1
        Me.btnUserGas1.Location = New System.Drawing.Point(280, 17)
        Me.btnUserGas1.Name = "btnUserGas1"
        Me.btnUserGas1.Size = New System.Drawing.Size(47, 23)
        Me.btnUserGas1.TabIndex = 2
        Me.btnUserGas1.Text = "Edit"
        Me.btnUserGas1.UseVisualStyleBackColor = True
        'lblViscosityInterceptUnitUserGas1
        Me.lblViscosityInterceptUnitUserGas1.AutoSize = True
        Me.lblViscosityInterceptUnitUserGas1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUnitUserGas1.Location = New System.Drawing.Point(250, 120)
        Me.lblViscosityInterceptUnitUserGas1.Name = "lblViscosityInterceptUnitUserGas1"
        Me.lblViscosityInterceptUnitUserGas1.Size = New System.Drawing.Size(53, 14)
        Me.lblViscosityInterceptUnitUserGas1.TabIndex = 11
        Me.lblViscosityInterceptUnitUserGas1.Text = "µP @ 0°C"
        'lblViscositycoefficientUnitUserGas1
        Me.lblViscositycoefficientUnitUserGas1.AutoSize = True
        Me.lblViscositycoefficientUnitUserGas1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUnitUserGas1.Location = New System.Drawing.Point(250, 87)
        Me.lblViscositycoefficientUnitUserGas1.Name = "lblViscositycoefficientUnitUserGas1"
        Me.lblViscositycoefficientUnitUserGas1.Size = New System.Drawing.Size(33, 14)
        Me.lblViscositycoefficientUnitUserGas1.TabIndex = 8
        Me.lblViscositycoefficientUnitUserGas1.Text = "µP/°C"
        'lblMolecularUnitUserGas1
        Me.lblMolecularUnitUserGas1.AutoSize = True
        Me.lblMolecularUnitUserGas1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularUnitUserGas1.Location = New System.Drawing.Point(250, 54)
        Me.lblMolecularUnitUserGas1.Name = "lblMolecularUnitUserGas1"
        Me.lblMolecularUnitUserGas1.Size = New System.Drawing.Size(38, 14)
        Me.lblMolecularUnitUserGas1.TabIndex = 5
        Me.lblMolecularUnitUserGas1.Text = "g/mole"
        'nudViscosityInterceptUserGas1
        Me.nudViscosityInterceptUserGas1.DecimalPlaces = 3
        Me.nudViscosityInterceptUserGas1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityInterceptUserGas1.Location = New System.Drawing.Point(146, 117)
        Me.nudViscosityInterceptUserGas1.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityInterceptUserGas1.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityInterceptUserGas1.Name = "nudViscosityInterceptUserGas1"
        Me.nudViscosityInterceptUserGas1.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityInterceptUserGas1.TabIndex = 10
        'nudViscosityCoEfficientUserGas1
        Me.nudViscosityCoEfficientUserGas1.DecimalPlaces = 3
        Me.nudViscosityCoEfficientUserGas1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudViscosityCoEfficientUserGas1.Location = New System.Drawing.Point(146, 84)
        Me.nudViscosityCoEfficientUserGas1.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudViscosityCoEfficientUserGas1.Minimum = New Decimal(New Integer() {268435456, 1042612833, 542101086, -2147483648})
        Me.nudViscosityCoEfficientUserGas1.Name = "nudViscosityCoEfficientUserGas1"
        Me.nudViscosityCoEfficientUserGas1.Size = New System.Drawing.Size(90, 20)
        Me.nudViscosityCoEfficientUserGas1.TabIndex = 7
        'nudMolecularWeightUserGas1
        Me.nudMolecularWeightUserGas1.DecimalPlaces = 3
        Me.nudMolecularWeightUserGas1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMolecularWeightUserGas1.Location = New System.Drawing.Point(146, 51)
        Me.nudMolecularWeightUserGas1.Maximum = New Decimal(New Integer() {268435456, 1042612833, 542101086, 0})
        Me.nudMolecularWeightUserGas1.Name = "nudMolecularWeightUserGas1"
        Me.nudMolecularWeightUserGas1.Size = New System.Drawing.Size(90, 20)
        Me.nudMolecularWeightUserGas1.TabIndex = 4
        'lblViscosityInterceptUserGas1
        Me.lblViscosityInterceptUserGas1.AutoSize = True
        Me.lblViscosityInterceptUserGas1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscosityInterceptUserGas1.Location = New System.Drawing.Point(24, 120)
        Me.lblViscosityInterceptUserGas1.Name = "lblViscosityInterceptUserGas1"
        Me.lblViscosityInterceptUserGas1.Size = New System.Drawing.Size(97, 14)
        Me.lblViscosityInterceptUserGas1.TabIndex = 9
        Me.lblViscosityInterceptUserGas1.Text = "Viscosity Intercept"
        'lblViscositycoefficientUserGas1
        Me.lblViscositycoefficientUserGas1.AutoSize = True
        Me.lblViscositycoefficientUserGas1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViscositycoefficientUserGas1.Location = New System.Drawing.Point(24, 87)
        Me.lblViscositycoefficientUserGas1.Name = "lblViscositycoefficientUserGas1"
        Me.lblViscositycoefficientUserGas1.Size = New System.Drawing.Size(111, 14)
        Me.lblViscositycoefficientUserGas1.TabIndex = 6
        Me.lblViscositycoefficientUserGas1.Text = "Viscosity Co-Efficient"
        'lblMolecularWeightUserGas1
        Me.lblMolecularWeightUserGas1.AutoSize = True
        Me.lblMolecularWeightUserGas1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMolecularWeightUserGas1.Location = New System.Drawing.Point(24, 54)
        Me.lblMolecularWeightUserGas1.Name = "lblMolecularWeightUserGas1"
        Me.lblMolecularWeightUserGas1.Size = New System.Drawing.Size(89, 14)
        Me.lblMolecularWeightUserGas1.TabIndex = 3
        Me.lblMolecularWeightUserGas1.Text = "Molecular Weight"
        'CboSelectGasUserGas1
        Me.CboSelectGasUserGas1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboSelectGasUserGas1.FormattingEnabled = True
        Me.CboSelectGasUserGas1.Location = New System.Drawing.Point(116, 17)
        Me.CboSelectGasUserGas1.MaxLength = 200
        Me.CboSelectGasUserGas1.Name = "CboSelectGasUserGas1"
        Me.CboSelectGasUserGas1.Size = New System.Drawing.Size(155, 22)
        Me.CboSelectGasUserGas1.TabIndex = 1
        'lblSelectGasUserGas1
        Me.lblSelectGasUserGas1.AutoSize = True
        Me.lblSelectGasUserGas1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectGasUserGas1.Location = New System.Drawing.Point(24, 21)
        Me.lblSelectGasUserGas1.Name = "lblSelectGasUserGas1"
        Me.lblSelectGasUserGas1.Size = New System.Drawing.Size(60, 14)
        Me.lblSelectGasUserGas1.TabIndex = 0
        Me.lblSelectGasUserGas1.Text = "Select Gas"
        'GroupBox2
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(336, 148)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "UserGas #2"
        'lnklblAdd6
        Me.lnklblAdd6.AutoSize = True
        Me.lnklblAdd6.Location = New System.Drawing.Point(304, 137)
        Me.lnklblAdd6.Name = "lnklblAdd6"
        Me.lnklblAdd6.Size = New System.Drawing.Size(26, 13)
        Me.lnklblAdd6.TabIndex = 20
        Me.lnklblAdd6.TabStop = True
        Me.lnklblAdd6.Text = "Add"
        'btnOk
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(101, 546)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        'btnCancel
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(196, 546)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        'GasCalculatorScreen
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(406, 574)
        Me.Controls.Add(Me.tbGasCalculator)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GasCalculatorScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gas Calculator"
        Me.tbGasCalculator.ResumeLayout(False)
        Me.tpCalculator.ResumeLayout(False)
        Me.tpCalculator.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.nudInspiratoryTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryHumidity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryHumidity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.pnlBalanceGases.ResumeLayout(False)
        Me.pnlBalanceGases.PerformLayout()
        CType(Me.nudExpiratoryCustom10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryCustom10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryCustom9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryCustom9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryCustom8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryCustom8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryCustom7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryCustom7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryCustom6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryCustom6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryCustom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryCustom5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryCustom4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryCustom4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryCustom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryCustom2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryCustom3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryCustom3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryCustom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryCustom1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryN2O, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryN2O, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryHe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryHe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryCO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryCO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExpiratoryN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInspiratoryN2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpCustomGases.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.gbUserGas5.ResumeLayout(False)
        Me.gbUserGas5.PerformLayout()
        CType(Me.nudViscosityInterceptUserGas5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityCoEfficientUserGas5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMolecularWeightUserGas5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUserGas10.ResumeLayout(False)
        Me.gbUserGas10.PerformLayout()
        CType(Me.nudMolecularWeightUserGas10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityInterceptUserGas10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityCoEfficientUserGas10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUserGas9.ResumeLayout(False)
        Me.gbUserGas9.PerformLayout()
        CType(Me.nudMolecularWeightUserGas9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityInterceptUserGas9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityCoEfficientUserGas9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUserGas8.ResumeLayout(False)
        Me.gbUserGas8.PerformLayout()
        CType(Me.nudMolecularWeightUserGas8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityInterceptUserGas8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityCoEfficientUserGas8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUserGas7.ResumeLayout(False)
        Me.gbUserGas7.PerformLayout()
        CType(Me.nudMolecularWeightUserGas7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityInterceptUserGas7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityCoEfficientUserGas7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUserGas6.ResumeLayout(False)
        Me.gbUserGas6.PerformLayout()
        CType(Me.nudMolecularWeightUserGas6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityInterceptUserGas6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityCoEfficientUserGas6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUserGas4.ResumeLayout(False)
        Me.gbUserGas4.PerformLayout()
        CType(Me.nudViscosityInterceptUserGas4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityCoEfficientUserGas4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMolecularWeightUserGas4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUserGas3.ResumeLayout(False)
        Me.gbUserGas3.PerformLayout()
        CType(Me.nudViscosityInterceptUserGas3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityCoEfficientUserGas3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMolecularWeightUserGas3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUserGas2.ResumeLayout(False)
        Me.gbUserGas2.PerformLayout()
        CType(Me.nudMolecularWeightUserGas2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityCoEfficientUserGas2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityInterceptUserGas2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUserGas1.ResumeLayout(False)
        Me.gbUserGas1.PerformLayout()
        CType(Me.nudViscosityInterceptUserGas1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudViscosityCoEfficientUserGas1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMolecularWeightUserGas1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

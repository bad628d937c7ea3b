<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GasTypeView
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
        Me.cboGasType = New System.Windows.Forms.ComboBox
        Me.lblGasType = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'cboGasType
        '
        Me.cboGasType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGasType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGasType.FormattingEnabled = True
        Me.cboGasType.Location = New System.Drawing.Point(98, 3)
        Me.cboGasType.Name = "cboGasType"
        Me.cboGasType.Size = New System.Drawing.Size(98, 21)
        Me.cboGasType.TabIndex = 3
        '
        'lblGasType
        '
        Me.lblGasType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGasType.Location = New System.Drawing.Point(1, 6)
        Me.lblGasType.Name = "lblGasType"
        Me.lblGasType.Size = New System.Drawing.Size(53, 13)
        Me.lblGasType.TabIndex = 2
        Me.lblGasType.Text = "Gas Type"
        Me.lblGasType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GasTypeView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cboGasType)
        Me.Controls.Add(Me.lblGasType)
        Me.Name = "GasTypeView"
        Me.Size = New System.Drawing.Size(199, 27)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboGasType As System.Windows.Forms.ComboBox
    Friend WithEvents lblGasType As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class

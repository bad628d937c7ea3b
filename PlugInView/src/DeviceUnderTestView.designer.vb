<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DeviceUnderTestView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvDeviceUnderTest = New System.Windows.Forms.DataGridView()
        Me.ColInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvDeviceUnderTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvDeviceUnderTest
        '
        Me.dgvDeviceUnderTest.AllowUserToAddRows = False
        Me.dgvDeviceUnderTest.AllowUserToDeleteRows = False
        Me.dgvDeviceUnderTest.AllowUserToResizeRows = False
        Me.dgvDeviceUnderTest.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvDeviceUnderTest.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvDeviceUnderTest.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDeviceUnderTest.ColumnHeadersVisible = False
        Me.dgvDeviceUnderTest.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColInfo})
        dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        dataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDeviceUnderTest.DefaultCellStyle = dataGridViewCellStyle1
        Me.dgvDeviceUnderTest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDeviceUnderTest.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvDeviceUnderTest.Location = New System.Drawing.Point(0, 0)
        Me.dgvDeviceUnderTest.Name = "dgvDeviceUnderTest"
        Me.dgvDeviceUnderTest.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgvDeviceUnderTest.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.dgvDeviceUnderTest.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvDeviceUnderTest.RowTemplate.ReadOnly = True
        Me.dgvDeviceUnderTest.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDeviceUnderTest.Size = New System.Drawing.Size(535, 165)
        Me.dgvDeviceUnderTest.TabIndex = 0
        '
        'ColInfo
        '
        Me.ColInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ColInfo.HeaderText = ""
        Me.ColInfo.Name = "ColInfo"
        '
        'DeviceUnderTestView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.dgvDeviceUnderTest)
        Me.Name = "DeviceUnderTestView"
        Me.Size = New System.Drawing.Size(535, 165)
        CType(Me.dgvDeviceUnderTest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgvDeviceUnderTest As System.Windows.Forms.DataGridView
    Friend WithEvents ColInfo As System.Windows.Forms.DataGridViewTextBoxColumn

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestResultView
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GrdTestResults = New System.Windows.Forms.DataGridView
        Me.GrdTestResultsHeader = New System.Windows.Forms.DataGridView
        Me.lblTestResults = New System.Windows.Forms.Label
        CType(Me.GrdTestResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdTestResultsHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrdTestResults
        '
        Me.GrdTestResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdTestResults.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdTestResults.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GrdTestResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrdTestResults.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrdTestResults.GridColor = System.Drawing.SystemColors.ControlLight
        Me.GrdTestResults.Location = New System.Drawing.Point(0, 42)
        Me.GrdTestResults.Margin = New System.Windows.Forms.Padding(0)
        Me.GrdTestResults.MultiSelect = False
        Me.GrdTestResults.Name = "GrdTestResults"
        Me.GrdTestResults.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdTestResults.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GrdTestResults.RowHeadersVisible = False
        Me.GrdTestResults.RowTemplate.ReadOnly = True
        Me.GrdTestResults.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrdTestResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrdTestResults.Size = New System.Drawing.Size(520, 190)
        Me.GrdTestResults.TabIndex = 0
        '
        'GrdTestResultsHeader
        '
        Me.GrdTestResultsHeader.AllowUserToAddRows = False
        Me.GrdTestResultsHeader.AllowUserToDeleteRows = False
        Me.GrdTestResultsHeader.AllowUserToResizeColumns = False
        Me.GrdTestResultsHeader.AllowUserToResizeRows = False
        Me.GrdTestResultsHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdTestResultsHeader.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdTestResultsHeader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GrdTestResultsHeader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdTestResultsHeader.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrdTestResultsHeader.GridColor = System.Drawing.SystemColors.ControlLight
        Me.GrdTestResultsHeader.Location = New System.Drawing.Point(0, 21)
        Me.GrdTestResultsHeader.Margin = New System.Windows.Forms.Padding(0)
        Me.GrdTestResultsHeader.MultiSelect = False
        Me.GrdTestResultsHeader.Name = "GrdTestResultsHeader"
        Me.GrdTestResultsHeader.ReadOnly = True
        Me.GrdTestResultsHeader.RowHeadersVisible = False
        Me.GrdTestResultsHeader.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GrdTestResultsHeader.ShowEditingIcon = False
        Me.GrdTestResultsHeader.Size = New System.Drawing.Size(520, 22)
        Me.GrdTestResultsHeader.TabIndex = 1
        Me.GrdTestResultsHeader.TabStop = False
        '
        'lblTestResults
        '
        Me.lblTestResults.AutoSize = True
        Me.lblTestResults.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestResults.ForeColor = System.Drawing.Color.White
        Me.lblTestResults.Location = New System.Drawing.Point(4, 4)
        Me.lblTestResults.Name = "lblTestResults"
        Me.lblTestResults.Size = New System.Drawing.Size(78, 13)
        Me.lblTestResults.TabIndex = 2
        Me.lblTestResults.Text = "Test Results"
        '
        'TestResultView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.CornflowerBlue
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lblTestResults)
        Me.Controls.Add(Me.GrdTestResultsHeader)
        Me.Controls.Add(Me.GrdTestResults)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "TestResultView"
        Me.Size = New System.Drawing.Size(520, 230)
        CType(Me.GrdTestResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdTestResultsHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrdTestResults As System.Windows.Forms.DataGridView
    Friend WithEvents GrdTestResultsHeader As System.Windows.Forms.DataGridView
    Friend WithEvents lblTestResults As System.Windows.Forms.Label

End Class

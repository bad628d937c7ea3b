<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrendView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrendView))
        Me.AxXHelpTrendIntervalHelp = New AxansurView.AxXHelpText
        Me.lblShadow = New System.Windows.Forms.Label
        Me.lblTitleBar = New System.Windows.Forms.Label
        Me.grpInterval = New System.Windows.Forms.GroupBox
        Me.lblSamplingIntervalSeconds = New System.Windows.Forms.Label
        Me.lblSamplingInterval = New System.Windows.Forms.Label
        Me.txtInterval = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.AxXHelpTrendIntervalHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInterval.SuspendLayout()
        Me.SuspendLayout()
        '
        'AxXHelpTrendIntervalHelp
        '
        Me.AxXHelpTrendIntervalHelp.Enabled = True
        Me.AxXHelpTrendIntervalHelp.Location = New System.Drawing.Point(14, 36)
        Me.AxXHelpTrendIntervalHelp.Name = "AxXHelpTrendIntervalHelp"
        Me.AxXHelpTrendIntervalHelp.OcxState = CType(resources.GetObject("AxXHelpTrendIntervalHelp.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxXHelpTrendIntervalHelp.Size = New System.Drawing.Size(177, 107)
        Me.AxXHelpTrendIntervalHelp.TabIndex = 0
        '
        'lblShadow
        '
        Me.lblShadow.BackColor = System.Drawing.Color.DarkGray
        Me.lblShadow.Location = New System.Drawing.Point(24, 48)
        Me.lblShadow.Name = "lblShadow"
        Me.lblShadow.Size = New System.Drawing.Size(177, 107)
        Me.lblShadow.TabIndex = 1
        '
        'lblTitleBar
        '
        Me.lblTitleBar.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblTitleBar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblTitleBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitleBar.Location = New System.Drawing.Point(0, 0)
        Me.lblTitleBar.Name = "lblTitleBar"
        Me.lblTitleBar.Size = New System.Drawing.Size(511, 23)
        Me.lblTitleBar.TabIndex = 2
        Me.lblTitleBar.Text = "Start a new trend"
        '
        'grpInterval
        '
        Me.grpInterval.Controls.Add(Me.lblSamplingIntervalSeconds)
        Me.grpInterval.Controls.Add(Me.lblSamplingInterval)
        Me.grpInterval.Controls.Add(Me.txtInterval)
        Me.grpInterval.Controls.Add(Me.txtDescription)
        Me.grpInterval.Controls.Add(Me.lblDescription)
        Me.grpInterval.Location = New System.Drawing.Point(217, 36)
        Me.grpInterval.Name = "grpInterval"
        Me.grpInterval.Size = New System.Drawing.Size(283, 107)
        Me.grpInterval.TabIndex = 3
        Me.grpInterval.TabStop = False
        '
        'lblSamplingIntervalSeconds
        '
        Me.lblSamplingIntervalSeconds.AutoSize = True
        Me.lblSamplingIntervalSeconds.Location = New System.Drawing.Point(54, 76)
        Me.lblSamplingIntervalSeconds.Name = "lblSamplingIntervalSeconds"
        Me.lblSamplingIntervalSeconds.Size = New System.Drawing.Size(49, 13)
        Me.lblSamplingIntervalSeconds.TabIndex = 4
        Me.lblSamplingIntervalSeconds.Text = "Seconds"
        '
        'lblSamplingInterval
        '
        Me.lblSamplingInterval.AutoSize = True
        Me.lblSamplingInterval.Location = New System.Drawing.Point(6, 59)
        Me.lblSamplingInterval.Name = "lblSamplingInterval"
        Me.lblSamplingInterval.Size = New System.Drawing.Size(87, 13)
        Me.lblSamplingInterval.TabIndex = 3
        Me.lblSamplingInterval.Text = "Sampling interval"
        '
        'txtInterval
        '
        Me.txtInterval.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInterval.Location = New System.Drawing.Point(6, 76)
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.ReadOnly = True
        Me.txtInterval.Size = New System.Drawing.Size(45, 13)
        Me.txtInterval.TabIndex = 2
        Me.txtInterval.Text = "15"
        Me.txtInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(6, 28)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(271, 20)
        Me.txtDescription.TabIndex = 1
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(6, 12)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(92, 13)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "Trend description:"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(333, 149)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "&OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(414, 149)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'TrendView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grpInterval)
        Me.Controls.Add(Me.lblTitleBar)
        Me.Controls.Add(Me.AxXHelpTrendIntervalHelp)
        Me.Controls.Add(Me.lblShadow)
        Me.Name = "TrendView"
        Me.Size = New System.Drawing.Size(511, 181)
        CType(Me.AxXHelpTrendIntervalHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInterval.ResumeLayout(False)
        Me.grpInterval.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxXHelpTrendIntervalHelp As AxansurView.AxXHelpText
    Friend WithEvents lblShadow As System.Windows.Forms.Label
    Friend WithEvents lblTitleBar As System.Windows.Forms.Label
    Friend WithEvents grpInterval As System.Windows.Forms.GroupBox
    Friend WithEvents lblSamplingIntervalSeconds As System.Windows.Forms.Label
    Friend WithEvents lblSamplingInterval As System.Windows.Forms.Label
    Friend WithEvents txtInterval As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class

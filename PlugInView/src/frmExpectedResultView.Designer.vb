<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExpectedResultView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExpectedResultView))
        Me.axlvLimit = New AxansurView.AxXLimitView
        CType(Me.axlvLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'axlvLimit
        '
        Me.axlvLimit.Enabled = True
        Me.axlvLimit.Location = New System.Drawing.Point(12, 12)
        Me.axlvLimit.Name = "axlvLimit"
        Me.axlvLimit.OcxState = CType(resources.GetObject("axlvLimit.OcxState"), System.Windows.Forms.AxHost.State)
        Me.axlvLimit.Size = New System.Drawing.Size(728, 212)
        Me.axlvLimit.TabIndex = 0
        '
        'frmExpectedResultView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.axlvLimit)
        Me.Name = "frmExpectedResultView"
        Me.Text = "frmExpectedResultView"
        CType(Me.axlvLimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents axlvLimit As AxansurView.AxXLimitView
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResultViewForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ResultViewForm))
        Me.resultGraphView = New Graph.GraphView
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'resultGraphView
        '
        Me.resultGraphView.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.resultGraphView.Border = True
        Me.resultGraphView.GraphData = Nothing
        Me.resultGraphView.HandleEvents = False
        Me.resultGraphView.HighLight = True
        Me.resultGraphView.Location = New System.Drawing.Point(0, -1)
        Me.resultGraphView.Name = "resultGraphView"
        Me.resultGraphView.Size = New System.Drawing.Size(677, 300)
        Me.resultGraphView.StackedDisplay = False
        Me.resultGraphView.Synchronize = False
        Me.resultGraphView.TabIndex = 0
        Me.resultGraphView.TestIDExecuting = CType(0, Long)
        Me.resultGraphView.TitleDisable = True
        Me.resultGraphView.UpdateFrameRate = 15
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.Gray
        Me.btnOk.Location = New System.Drawing.Point(490, 299)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "OK"
        Me.btnOk.BackColor = System.Drawing.Color.Gray
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(571, 299)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.BackColor = System.Drawing.Color.Gray
        Me.btnCancel.UseVisualStyleBackColor = True

        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb((CType((CType(64, Byte)), Integer)), (CType((CType(64, Byte)), Integer)), (CType((CType(64, Byte)), Integer)))
        Me.ClientSize = New System.Drawing.Size(676, 322)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.resultGraphView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ResultViewForm"
        Me.Text = "ResultViewForm"
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Holds Graph control and all its interactions. Its GraphData property
    ''' is used to store and retrieve record/snapshot data values.
    ''' </summary>
    ''' <remarks> </remarks>
    Friend WithEvents resultGraphView As Graph.GraphView
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class

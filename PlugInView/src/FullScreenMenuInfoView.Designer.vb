<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FullScreenMenuInfoView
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
        Me.txtSamples = New System.Windows.Forms.TextBox
        Me.fraInformation = New System.Windows.Forms.GroupBox
        Me.txtInterval = New System.Windows.Forms.TextBox
        Me.txtEndTime = New System.Windows.Forms.TextBox
        Me.chkEdit = New System.Windows.Forms.CheckBox
        Me.txtStartTime = New System.Windows.Forms.TextBox
        Me.txtComment = New System.Windows.Forms.TextBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.lblSamples = New System.Windows.Forms.Label
        Me.lblInterval = New System.Windows.Forms.Label
        Me.lblEndTime = New System.Windows.Forms.Label
        Me.lblStartTime = New System.Windows.Forms.Label
        Me.lblComment = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraInformation.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSamples
        '
        Me.txtSamples.AcceptsReturn = True
        Me.txtSamples.BackColor = System.Drawing.Color.Black
        Me.txtSamples.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSamples.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSamples.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSamples.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.txtSamples.Location = New System.Drawing.Point(124, 192)
        Me.txtSamples.MaxLength = 0
        Me.txtSamples.Name = "txtSamples"
        Me.txtSamples.ReadOnly = True
        Me.txtSamples.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSamples.Size = New System.Drawing.Size(69, 13)
        Me.txtSamples.TabIndex = 13
        Me.txtSamples.TabStop = False
        Me.txtSamples.Text = "0"
        '
        'fraInformation
        '
        Me.fraInformation.BackColor = System.Drawing.Color.Black
        Me.fraInformation.Controls.Add(Me.txtSamples)
        Me.fraInformation.Controls.Add(Me.txtInterval)
        Me.fraInformation.Controls.Add(Me.txtEndTime)
        Me.fraInformation.Controls.Add(Me.chkEdit)
        Me.fraInformation.Controls.Add(Me.txtStartTime)
        Me.fraInformation.Controls.Add(Me.txtComment)
        Me.fraInformation.Controls.Add(Me.txtTitle)
        Me.fraInformation.Controls.Add(Me.lblSamples)
        Me.fraInformation.Controls.Add(Me.lblInterval)
        Me.fraInformation.Controls.Add(Me.lblEndTime)
        Me.fraInformation.Controls.Add(Me.lblStartTime)
        Me.fraInformation.Controls.Add(Me.lblComment)
        Me.fraInformation.Controls.Add(Me.lblTitle)
        Me.fraInformation.Enabled = False
        Me.fraInformation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraInformation.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.fraInformation.Location = New System.Drawing.Point(3, 1)
        Me.fraInformation.Name = "fraInformation"
        Me.fraInformation.Padding = New System.Windows.Forms.Padding(0)
        Me.fraInformation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraInformation.Size = New System.Drawing.Size(297, 221)
        Me.fraInformation.TabIndex = 4
        Me.fraInformation.TabStop = False
        '
        'txtInterval
        '
        Me.txtInterval.AcceptsReturn = True
        Me.txtInterval.BackColor = System.Drawing.Color.Black
        Me.txtInterval.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInterval.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInterval.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterval.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.txtInterval.Location = New System.Drawing.Point(124, 178)
        Me.txtInterval.MaxLength = 0
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.ReadOnly = True
        Me.txtInterval.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInterval.Size = New System.Drawing.Size(69, 13)
        Me.txtInterval.TabIndex = 10
        Me.txtInterval.TabStop = False
        Me.txtInterval.Text = "15 seconds"
        '
        'txtEndTime
        '
        Me.txtEndTime.AcceptsReturn = True
        Me.txtEndTime.BackColor = System.Drawing.Color.Black
        Me.txtEndTime.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEndTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEndTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndTime.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.txtEndTime.Location = New System.Drawing.Point(124, 163)
        Me.txtEndTime.MaxLength = 0
        Me.txtEndTime.Name = "txtEndTime"
        Me.txtEndTime.ReadOnly = True
        Me.txtEndTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEndTime.Size = New System.Drawing.Size(69, 13)
        Me.txtEndTime.TabIndex = 8
        Me.txtEndTime.TabStop = False
        Me.txtEndTime.Text = "00:00:00"
        '
        'chkEdit
        '
        Me.chkEdit.BackColor = System.Drawing.Color.Black
        Me.chkEdit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkEdit.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEdit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEdit.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.chkEdit.Location = New System.Drawing.Point(215, 193)
        Me.chkEdit.Name = "chkEdit"
        Me.chkEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEdit.Size = New System.Drawing.Size(53, 25)
        Me.chkEdit.TabIndex = 7
        Me.chkEdit.Text = "Edit"
        Me.chkEdit.UseVisualStyleBackColor = False
        '
        'txtStartTime
        '
        Me.txtStartTime.AcceptsReturn = True
        Me.txtStartTime.BackColor = System.Drawing.Color.Black
        Me.txtStartTime.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStartTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStartTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStartTime.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.txtStartTime.Location = New System.Drawing.Point(124, 148)
        Me.txtStartTime.MaxLength = 0
        Me.txtStartTime.Name = "txtStartTime"
        Me.txtStartTime.ReadOnly = True
        Me.txtStartTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStartTime.Size = New System.Drawing.Size(69, 13)
        Me.txtStartTime.TabIndex = 5
        Me.txtStartTime.TabStop = False
        Me.txtStartTime.Text = "00:00:00"
        '
        'txtComment
        '
        Me.txtComment.AcceptsReturn = True
        Me.txtComment.BackColor = System.Drawing.Color.Black
        Me.txtComment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComment.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.txtComment.Location = New System.Drawing.Point(8, 66)
        Me.txtComment.MaxLength = 0
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.ReadOnly = True
        Me.txtComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComment.Size = New System.Drawing.Size(286, 77)
        Me.txtComment.TabIndex = 1
        '
        'txtTitle
        '
        Me.txtTitle.AcceptsReturn = True
        Me.txtTitle.BackColor = System.Drawing.Color.Black
        Me.txtTitle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitle.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.txtTitle.Location = New System.Drawing.Point(8, 32)
        Me.txtTitle.MaxLength = 0
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.ReadOnly = True
        Me.txtTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitle.Size = New System.Drawing.Size(136, 20)
        Me.txtTitle.TabIndex = 0
        '
        'lblSamples
        '
        Me.lblSamples.AutoSize = True
        Me.lblSamples.BackColor = System.Drawing.Color.Black
        Me.lblSamples.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSamples.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSamples.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblSamples.Location = New System.Drawing.Point(8, 193)
        Me.lblSamples.Name = "lblSamples"
        Me.lblSamples.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSamples.Size = New System.Drawing.Size(51, 14)
        Me.lblSamples.TabIndex = 12
        Me.lblSamples.Text = "Samples:"
        Me.lblSamples.Visible = False
        '
        'lblInterval
        '
        Me.lblInterval.AutoSize = True
        Me.lblInterval.BackColor = System.Drawing.Color.Black
        Me.lblInterval.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInterval.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInterval.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblInterval.Location = New System.Drawing.Point(8, 179)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInterval.Size = New System.Drawing.Size(45, 14)
        Me.lblInterval.TabIndex = 11
        Me.lblInterval.Text = "Interval:"
        Me.lblInterval.Visible = False
        '
        'lblEndTime
        '
        Me.lblEndTime.AutoSize = True
        Me.lblEndTime.BackColor = System.Drawing.Color.Black
        Me.lblEndTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEndTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEndTime.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblEndTime.Location = New System.Drawing.Point(8, 164)
        Me.lblEndTime.Name = "lblEndTime"
        Me.lblEndTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEndTime.Size = New System.Drawing.Size(76, 14)
        Me.lblEndTime.TabIndex = 9
        Me.lblEndTime.Text = "Last sampling:"
        '
        'lblStartTime
        '
        Me.lblStartTime.AutoSize = True
        Me.lblStartTime.BackColor = System.Drawing.Color.Black
        Me.lblStartTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStartTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartTime.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblStartTime.Location = New System.Drawing.Point(8, 149)
        Me.lblStartTime.Name = "lblStartTime"
        Me.lblStartTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStartTime.Size = New System.Drawing.Size(55, 14)
        Me.lblStartTime.TabIndex = 6
        Me.lblStartTime.Text = "Start time:"
        '
        'lblComment
        '
        Me.lblComment.BackColor = System.Drawing.Color.Black
        Me.lblComment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblComment.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComment.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblComment.Location = New System.Drawing.Point(8, 52)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblComment.Size = New System.Drawing.Size(265, 13)
        Me.lblComment.TabIndex = 4
        Me.lblComment.Text = "Comment:"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Black
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblTitle.Location = New System.Drawing.Point(8, 16)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(125, 13)
        Me.lblTitle.TabIndex = 3
        Me.lblTitle.Text = "Title:"
        '
        'FullScreenMenuInfoView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.fraInformation)
        Me.Name = "FullScreenMenuInfoView"
        Me.Size = New System.Drawing.Size(303, 226)
        Me.fraInformation.ResumeLayout(False)
        Me.fraInformation.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtSamples As System.Windows.Forms.TextBox
    Friend WithEvents fraInformation As System.Windows.Forms.GroupBox
    Friend WithEvents txtInterval As System.Windows.Forms.TextBox
    Friend WithEvents txtEndTime As System.Windows.Forms.TextBox
    Friend WithEvents chkEdit As System.Windows.Forms.CheckBox
    Friend WithEvents txtStartTime As System.Windows.Forms.TextBox
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents lblSamples As System.Windows.Forms.Label
    Friend WithEvents lblInterval As System.Windows.Forms.Label
    Friend WithEvents lblEndTime As System.Windows.Forms.Label
    Friend WithEvents lblStartTime As System.Windows.Forms.Label
    Friend WithEvents lblComment As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FullScreenView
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
        Me.components = New System.ComponentModel.Container()
        Me.UCxfvmMenu = New PlugInView.FullScreenViewMenuView()
        Me.UcGraphsTop = New Graph.GraphView()
        Me.UcGraphsBottom = New Graph.GraphView()
        Me.UcxstStartTrend = New PlugInView.TrendView()
        Me.UcxqryQuery = New PlugInView.QueryView()
        Me.UcxnonMessage = New PlugInView.NonObtrusiveMsgView()
        Me.UcGraphsMiddle = New Graph.GraphView()
        Me.TrendTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'UCxfvmMenu
        '
        Me.UCxfvmMenu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.UCxfvmMenu.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.UCxfvmMenu.Location = New System.Drawing.Point(500, 298)
        Me.UCxfvmMenu.Name = "UCxfvmMenu"
        Me.UCxfvmMenu.Size = New System.Drawing.Size(332, 259)
        Me.UCxfvmMenu.TabIndex = 4
        '
        'UcGraphsTop
        '
        Me.UcGraphsTop.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.UcGraphsTop.Border = True
        Me.UcGraphsTop.HandleEvents = False
        Me.UcGraphsTop.HighLight = True
        Me.UcGraphsTop.Location = New System.Drawing.Point(13, 14)
        Me.UcGraphsTop.Name = "UcGraphsTop"
        Me.UcGraphsTop.Size = New System.Drawing.Size(511, 155)
        Me.UcGraphsTop.StackedDisplay = False
        Me.UcGraphsTop.Synchronize = True
        Me.UcGraphsTop.TabIndex = 5
        Me.UcGraphsTop.TestIDExecuting = CType(0, Long)
        Me.UcGraphsTop.TitleDisable = True
        Me.UcGraphsTop.UpdateFrameRate = 15
        '
        'UcGraphsBottom
        '
        Me.UcGraphsBottom.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.UcGraphsBottom.Border = True
        Me.UcGraphsBottom.HandleEvents = False
        Me.UcGraphsBottom.HighLight = True
        Me.UcGraphsBottom.Location = New System.Drawing.Point(13, 356)
        Me.UcGraphsBottom.Name = "UcGraphsBottom"
        Me.UcGraphsBottom.Size = New System.Drawing.Size(511, 175)
        Me.UcGraphsBottom.StackedDisplay = False
        Me.UcGraphsBottom.Synchronize = True
        Me.UcGraphsBottom.TabIndex = 7
        Me.UcGraphsBottom.TestIDExecuting = CType(0, Long)
        Me.UcGraphsBottom.TitleDisable = True
        Me.UcGraphsBottom.UpdateFrameRate = 15
        '
        'UcxstStartTrend
        '
        Me.UcxstStartTrend.BackColor = System.Drawing.SystemColors.Control
        Me.UcxstStartTrend.Location = New System.Drawing.Point(371, 14)
        Me.UcxstStartTrend.Name = "UcxstStartTrend"
        Me.UcxstStartTrend.Size = New System.Drawing.Size(511, 181)
        Me.UcxstStartTrend.TabIndex = 8
        Me.UcxstStartTrend.Visible = False
        '
        'UcxqryQuery
        '
        Me.UcxqryQuery.BackColor = System.Drawing.SystemColors.Control
        Me.UcxqryQuery.Location = New System.Drawing.Point(267, 344)
        Me.UcxqryQuery.Name = "UcxqryQuery"
        Me.UcxqryQuery.Size = New System.Drawing.Size(276, 125)
        Me.UcxqryQuery.TabIndex = 9
        Me.UcxqryQuery.Visible = False
        '
        'UcxnonMessage
        '
        Me.UcxnonMessage.BackColor = System.Drawing.SystemColors.Control
        Me.UcxnonMessage.Location = New System.Drawing.Point(387, 201)
        Me.UcxnonMessage.Name = "UcxnonMessage"
        Me.UcxnonMessage.Size = New System.Drawing.Size(464, 82)
        Me.UcxnonMessage.TabIndex = 10
        Me.UcxnonMessage.Visible = False
        '
        'UcGraphsMiddle
        '
        Me.UcGraphsMiddle.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.UcGraphsMiddle.Border = True
        Me.UcGraphsMiddle.HandleEvents = False
        Me.UcGraphsMiddle.HighLight = True
        Me.UcGraphsMiddle.Location = New System.Drawing.Point(13, 179)
        Me.UcGraphsMiddle.Name = "UcGraphsMiddle"
        Me.UcGraphsMiddle.Size = New System.Drawing.Size(511, 159)
        Me.UcGraphsMiddle.StackedDisplay = False
        Me.UcGraphsMiddle.Synchronize = True
        Me.UcGraphsMiddle.TabIndex = 11
        Me.UcGraphsMiddle.TestIDExecuting = CType(0, Long)
        Me.UcGraphsMiddle.TitleDisable = True
        Me.UcGraphsMiddle.UpdateFrameRate = 15
        '
        'FullScreenView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Controls.Add(Me.UcGraphsMiddle)
        Me.Controls.Add(Me.UcxqryQuery)
        Me.Controls.Add(Me.UcGraphsBottom)
        Me.Controls.Add(Me.UcGraphsTop)
        Me.Controls.Add(Me.UCxfvmMenu)
        Me.Controls.Add(Me.UcxstStartTrend)
        Me.Controls.Add(Me.UcxnonMessage)
        Me.Name = "FullScreenView"
        Me.Size = New System.Drawing.Size(903, 573)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents UCxfvmMenu As PlugInView.FullScreenViewMenuView
    Public WithEvents UcGraphsBottom As Graph.GraphView
    Friend WithEvents UcxstStartTrend As PlugInView.TrendView
    Friend WithEvents UcxqryQuery As PlugInView.QueryView
    Friend WithEvents UcxnonMessage As PlugInView.NonObtrusiveMsgView
    Public WithEvents UcGraphsMiddle As Graph.GraphView
    Public WithEvents TrendTimer As System.Windows.Forms.Timer
    Public WithEvents UcGraphsTop As Graph.GraphView
End Class

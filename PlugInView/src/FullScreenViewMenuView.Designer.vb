<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FullScreenViewMenuView
    Inherits System.Windows.Forms.UserControl

    Public Event ExitFullScreen As ExitFullScreenEventHandler
    Public Event ItemSelected As ItemSelectedEventHandler
    Public Event StartTrend As StartTrendEventHandler
    Public Event BeforeStartRecordOption As BeforeStartRecordOptionEventHandler
    Public Event StartRecordOption As StartRecordOptionEventHandler
    Public Event DisplayRecord As DisplayRecordEventHandler
    Public Event StopTrend As StopTrendEventHandler
    Public Event StopRecord As StopRecordEventHandler
    Public Event CreateSnapshot As CreateSnapshotEventHandler
    Public Event Truncate As TruncateEventHandler
    Public Event TitleChanged As TitleChangedEventHandler
    Public Event DeleteGraphDataParent As DeleteGraphDataParentEventHandler
    Public Event BeforeItemClick As BeforeItemClickEventHandler
    Public Event AfterItemClick As AfterItemClickEventHandler

    Private Const CMDINDEX_TREND_START As Integer = 0
    Private Const CMDINDEX_TREND_STOP As Integer = 1
    Private Const CMDINDEX_TREND_DELETE As Integer = 2
    Private Const CMDINDEX_SNAPSHOT_CREATE As Integer = 0
    Private Const CMDINDEX_SNAPSHOT_TRUNCATE As Integer = 1
    Private Const CMDINDEX_SNAPSHOT_DELETE As Integer = 2
    Private Const COL_DELIMITER As String = "^"
    Private Const GRID_COLUMN_NUMBER As Integer = 4
    Private Const PARAMETER_COLUMNWIDTH As Integer = 1900
    Private Const OVERALLMAX_COLUMNWIDTH As Integer = 700
    Private Const OVERALLMIN_COLUMNWIDTH As Integer = 700
    Private Const GRIDCOLUMN_PARAMETER As Integer = 1
    Private Const GRIDCOLUMN_MIN As Integer = 2
    Private Const GRIDCOLUMN_MAX As Integer = 3
    Private Const NO_INDEX As Integer = -1
    Private Const ITEM_NOT_FOUND As Integer = -1
    Private Const FONT_SIZE_LARGE As Integer = 12
    Private Const FONT_SIZE_MEDIUM As Integer = 10
    Private Const FONT_SIZE_SMALL As Integer = 8
    Private Const INFO_AREA_HEIGHT As Integer = 222

    Private commonClassObj As Common.PlugInConstants
    Public gdpSelectedParent As Graph.IGraphDataParent
    Private tlgLastSelected As TListProLibCtl.TListGridCell
    Public trendsBookmark As Integer
    Public trendsBookmark1 As Integer
    Private waveformsBookmark As Integer
    Private LoopBookmark As Integer
    Public LoopBookmark1 As Integer
    Public snapshotsBookmark As Integer
    Public SnapshotsBookmark1 As Integer
    Private flowBookmark As Integer
    Private airWayPressureBookmark As Integer
    Private lowPressureBookmark As Integer
    Private highPressureBookmark As Integer
    Private volumeBookMark As Integer
    Private oxygenBookmark As Integer
    Private loopFVBookmark As Integer
    Private loopVAPBookmark As Integer
    Private loopFVBookmark1 As Integer
    Private loopVAPBookmark1 As Integer
    Public recordOptionBookMark As Integer
    Public RecordOptionBookMark1 As Integer
    Private hasRecordOptionEntry As Boolean
    Private hasLoopEntry As Boolean
    Private hasTrendsEntry As Boolean
    Private hasSnapshotsEntry As Boolean
    Private predefinedTrend As Boolean
    Private testInProgress As Boolean
    Private allowInfo As Boolean
    Private iTestElementId As Integer
    Private recordOptionPresenterObj As PlugInPresenter.RecordOptionPresenter
    Private cpList As Graph.BEParameterList
    Public Shared waveFormDataObj As Graph.BEWaveformData
    Private recordOptionObj As Graph.BERecordOptionData
    Public Shared IsRecordStopped As Boolean
    Public Shared IsRecordStart As Boolean
    Public Shared waveformRecordDataObj As Graph.BEWaveformData
    Public trendTimer As System.Windows.Forms.Timer
    Private deletedItemIndex As Integer
    Private idxParent As Integer
    Public preDefinedTest As String
    Public grdTVI As TListProLibCtl.TListGridCell
    Public grdTVE As TListProLibCtl.TListGridCell
    Public grdPresDrop As TListProLibCtl.TListGridCell
    Public grdLeakRate As TListProLibCtl.TListGridCell
    Public grdLR As TListProLibCtl.TListGridCell
    Public grdOxygen As TListProLibCtl.TListGridCell
    Public grdFlow As TListProLibCtl.TListGridCell
    Private isTrendButton As Boolean
    Private ucFullScreenView As FullScreenView
    Public Shared IsRecordStartFirst As Boolean
    Public limitsApplied As String
    Private selecteditemBM As Integer
    Private btnRecordDeleteStatus As Boolean
    Private btnRecordStartStatus As Boolean
    Private btnSnapShotCreateStatus As Boolean
    Private btnSnapShotDeleteStatus As Boolean
    Private btnSnapShotTruncateStatus As Boolean
    Private btnRecordStopStatus As Boolean
    Private btnTrendNewStatus As Boolean
    Private btnTrendStopStatus As Boolean
    Private btnTrendDeleteStatus As Boolean
    Private isFormOpen As Boolean
    Private cmt As Graph.BEGraphData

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FullScreenViewMenuView))
        Me.btnSnapShotDelete = New System.Windows.Forms.Button
        Me.btnTrendStop = New System.Windows.Forms.Button
        Me.btnTrendNew = New System.Windows.Forms.Button
        Me.gbRecording = New System.Windows.Forms.GroupBox
        Me.btnRecordDelete = New System.Windows.Forms.Button
        Me.btnRecordStop = New System.Windows.Forms.Button
        Me.btnRecordStart = New System.Windows.Forms.Button
        Me.btnSnapShotTruncate = New System.Windows.Forms.Button
        Me.btnTrendDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.gbTrends = New System.Windows.Forms.GroupBox
        Me.grpbButtons = New System.Windows.Forms.GroupBox
        Me.LblRecordOption = New System.Windows.Forms.Label
        Me.gbSnapShot = New System.Windows.Forms.GroupBox
        Me.btnSnapShotCreate = New System.Windows.Forms.Button
        Me.AxtliList = New AxTListProLibCtl.AxTList
        Me.UCXcmiInfo = New PlugInView.FullScreenMenuInfoView
        Me.gbRecording.SuspendLayout()
        Me.gbTrends.SuspendLayout()
        Me.grpbButtons.SuspendLayout()
        Me.gbSnapShot.SuspendLayout()
        CType(Me.AxtliList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSnapShotDelete
        '
        Me.btnSnapShotDelete.FlatAppearance.BorderSize = 0
        Me.btnSnapShotDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSnapShotDelete.Location = New System.Drawing.Point(172, 14)
        Me.btnSnapShotDelete.Name = "btnSnapShotDelete"
        Me.btnSnapShotDelete.Size = New System.Drawing.Size(78, 22)
        Me.btnSnapShotDelete.TabIndex = 2
        Me.btnSnapShotDelete.Text = "Delete"
        Me.btnSnapShotDelete.UseVisualStyleBackColor = True
        '
        'btnTrendStop
        '
        Me.btnTrendStop.FlatAppearance.BorderSize = 0
        Me.btnTrendStop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTrendStop.Location = New System.Drawing.Point(90, 14)
        Me.btnTrendStop.Name = "btnTrendStop"
        Me.btnTrendStop.Size = New System.Drawing.Size(76, 22)
        Me.btnTrendStop.TabIndex = 1
        Me.btnTrendStop.Text = "Stop"
        Me.btnTrendStop.UseVisualStyleBackColor = True
        '
        'btnTrendNew
        '
        Me.btnTrendNew.FlatAppearance.BorderSize = 0
        Me.btnTrendNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTrendNew.Location = New System.Drawing.Point(12, 14)
        Me.btnTrendNew.Name = "btnTrendNew"
        Me.btnTrendNew.Size = New System.Drawing.Size(74, 22)
        Me.btnTrendNew.TabIndex = 0
        Me.btnTrendNew.Text = "New"
        Me.btnTrendNew.UseVisualStyleBackColor = True
        '
        'gbRecording
        '
        Me.gbRecording.Controls.Add(Me.btnRecordDelete)
        Me.gbRecording.Controls.Add(Me.btnRecordStop)
        Me.gbRecording.Controls.Add(Me.btnRecordStart)
        Me.gbRecording.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gbRecording.Location = New System.Drawing.Point(9, 34)
        Me.gbRecording.Name = "gbRecording"
        Me.gbRecording.Size = New System.Drawing.Size(263, 40)
        Me.gbRecording.TabIndex = 3
        Me.gbRecording.TabStop = False
        Me.gbRecording.Text = "Recording"
        '
        'btnRecordDelete
        '
        Me.btnRecordDelete.FlatAppearance.BorderSize = 0
        Me.btnRecordDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRecordDelete.Location = New System.Drawing.Point(173, 12)
        Me.btnRecordDelete.Name = "btnRecordDelete"
        Me.btnRecordDelete.Size = New System.Drawing.Size(78, 22)
        Me.btnRecordDelete.TabIndex = 2
        Me.btnRecordDelete.Text = "Delete"
        Me.btnRecordDelete.UseVisualStyleBackColor = True
        '
        'btnRecordStop
        '
        Me.btnRecordStop.FlatAppearance.BorderSize = 0
        Me.btnRecordStop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRecordStop.Location = New System.Drawing.Point(91, 12)
        Me.btnRecordStop.Name = "btnRecordStop"
        Me.btnRecordStop.Size = New System.Drawing.Size(76, 22)
        Me.btnRecordStop.TabIndex = 1
        Me.btnRecordStop.Text = "Stop"
        Me.btnRecordStop.UseVisualStyleBackColor = True
        '
        'btnRecordStart
        '
        Me.btnRecordStart.FlatAppearance.BorderSize = 0
        Me.btnRecordStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRecordStart.Location = New System.Drawing.Point(13, 12)
        Me.btnRecordStart.Name = "btnRecordStart"
        Me.btnRecordStart.Size = New System.Drawing.Size(74, 22)
        Me.btnRecordStart.TabIndex = 0
        Me.btnRecordStart.Text = "Start"
        Me.btnRecordStart.UseVisualStyleBackColor = True
        '
        'btnSnapShotTruncate
        '
        Me.btnSnapShotTruncate.FlatAppearance.BorderSize = 0
        Me.btnSnapShotTruncate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSnapShotTruncate.Location = New System.Drawing.Point(90, 14)
        Me.btnSnapShotTruncate.Name = "btnSnapShotTruncate"
        Me.btnSnapShotTruncate.Size = New System.Drawing.Size(76, 22)
        Me.btnSnapShotTruncate.TabIndex = 1
        Me.btnSnapShotTruncate.Text = "Truncate"
        Me.btnSnapShotTruncate.UseVisualStyleBackColor = True
        '
        'btnTrendDelete
        '
        Me.btnTrendDelete.FlatAppearance.BorderSize = 0
        Me.btnTrendDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTrendDelete.Location = New System.Drawing.Point(172, 14)
        Me.btnTrendDelete.Name = "btnTrendDelete"
        Me.btnTrendDelete.Size = New System.Drawing.Size(80, 22)
        Me.btnTrendDelete.TabIndex = 2
        Me.btnTrendDelete.Text = "Delete"
        Me.btnTrendDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(178, 154)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(86, 22)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'gbTrends
        '
        Me.gbTrends.Controls.Add(Me.btnTrendDelete)
        Me.gbTrends.Controls.Add(Me.btnTrendStop)
        Me.gbTrends.Controls.Add(Me.btnTrendNew)
        Me.gbTrends.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gbTrends.Location = New System.Drawing.Point(9, 112)
        Me.gbTrends.Name = "gbTrends"
        Me.gbTrends.Size = New System.Drawing.Size(263, 41)
        Me.gbTrends.TabIndex = 1
        Me.gbTrends.TabStop = False
        Me.gbTrends.Text = "Trends"
        '
        'grpbButtons
        '
        Me.grpbButtons.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grpbButtons.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.grpbButtons.Controls.Add(Me.LblRecordOption)
        Me.grpbButtons.Controls.Add(Me.gbRecording)
        Me.grpbButtons.Controls.Add(Me.btnClose)
        Me.grpbButtons.Controls.Add(Me.gbTrends)
        Me.grpbButtons.Controls.Add(Me.gbSnapShot)
        Me.grpbButtons.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpbButtons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbButtons.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.grpbButtons.Location = New System.Drawing.Point(14, 528)
        Me.grpbButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.grpbButtons.Name = "grpbButtons"
        Me.grpbButtons.Padding = New System.Windows.Forms.Padding(0)
        Me.grpbButtons.Size = New System.Drawing.Size(302, 181)
        Me.grpbButtons.TabIndex = 9
        Me.grpbButtons.TabStop = False
        '
        'LblRecordOption
        '
        Me.LblRecordOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRecordOption.Location = New System.Drawing.Point(16, 9)
        Me.LblRecordOption.Name = "LblRecordOption"
        Me.LblRecordOption.Size = New System.Drawing.Size(256, 23)
        Me.LblRecordOption.TabIndex = 12
        Me.LblRecordOption.Text = "Label1"
        Me.LblRecordOption.Visible = False
        '
        'gbSnapShot
        '
        Me.gbSnapShot.Controls.Add(Me.btnSnapShotDelete)
        Me.gbSnapShot.Controls.Add(Me.btnSnapShotTruncate)
        Me.gbSnapShot.Controls.Add(Me.btnSnapShotCreate)
        Me.gbSnapShot.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gbSnapShot.Location = New System.Drawing.Point(9, 73)
        Me.gbSnapShot.Name = "gbSnapShot"
        Me.gbSnapShot.Size = New System.Drawing.Size(263, 41)
        Me.gbSnapShot.TabIndex = 0
        Me.gbSnapShot.TabStop = False
        Me.gbSnapShot.Text = "Snapshots"
        '
        'btnSnapShotCreate
        '
        Me.btnSnapShotCreate.FlatAppearance.BorderSize = 0
        Me.btnSnapShotCreate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSnapShotCreate.Location = New System.Drawing.Point(10, 14)
        Me.btnSnapShotCreate.Name = "btnSnapShotCreate"
        Me.btnSnapShotCreate.Size = New System.Drawing.Size(76, 22)
        Me.btnSnapShotCreate.TabIndex = 0
        Me.btnSnapShotCreate.Text = "Create"
        Me.btnSnapShotCreate.UseVisualStyleBackColor = True
        '
        'AxtliList
        '
        Me.AxtliList.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AxtliList.Location = New System.Drawing.Point(14, 7)
        Me.AxtliList.Name = "AxtliList"
        Me.AxtliList.OcxState = CType(resources.GetObject("AxtliList.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxtliList.Size = New System.Drawing.Size(302, 299)
        Me.AxtliList.TabIndex = 11
        '
        'UCXcmiInfo
        '
        Me.UCXcmiInfo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.UCXcmiInfo.BackColor = System.Drawing.Color.Black
        Me.UCXcmiInfo.Location = New System.Drawing.Point(13, 312)
        Me.UCXcmiInfo.Name = "UCXcmiInfo"
        Me.UCXcmiInfo.Size = New System.Drawing.Size(309, 222)
        Me.UCXcmiInfo.TabIndex = 10
        '
        'FullScreenViewMenuView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.AxtliList)
        Me.Controls.Add(Me.UCXcmiInfo)
        Me.Controls.Add(Me.grpbButtons)
        Me.Name = "FullScreenViewMenuView"
        Me.Size = New System.Drawing.Size(328, 717)
        Me.gbRecording.ResumeLayout(False)
        Me.gbTrends.ResumeLayout(False)
        Me.grpbButtons.ResumeLayout(False)
        Me.gbSnapShot.ResumeLayout(False)
        CType(Me.AxtliList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSnapShotDelete As System.Windows.Forms.Button
    Friend WithEvents btnTrendStop As System.Windows.Forms.Button
    Friend WithEvents btnTrendNew As System.Windows.Forms.Button
    Friend WithEvents gbRecording As System.Windows.Forms.GroupBox
    Friend WithEvents btnRecordDelete As System.Windows.Forms.Button
    Friend WithEvents btnRecordStop As System.Windows.Forms.Button
    Friend WithEvents btnRecordStart As System.Windows.Forms.Button
    Friend WithEvents btnSnapShotTruncate As System.Windows.Forms.Button
    Friend WithEvents btnTrendDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents gbTrends As System.Windows.Forms.GroupBox
    Friend WithEvents grpbButtons As System.Windows.Forms.GroupBox
    Friend WithEvents gbSnapShot As System.Windows.Forms.GroupBox
    Friend WithEvents btnSnapShotCreate As System.Windows.Forms.Button
    Friend WithEvents UCXcmiInfo As PlugInView.FullScreenMenuInfoView
    Public WithEvents AxtliList As AxTListProLibCtl.AxTList
    Public WithEvents LblRecordOption As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VTMobileDataDisplay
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
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnDownload = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.ChkSelectAll = New System.Windows.Forms.CheckBox()
        Me.LblDescription = New System.Windows.Forms.Label()
        Me.PBDownload = New System.Windows.Forms.ProgressBar()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.PnlFilesDisplay = New System.Windows.Forms.Panel()
        Me.DgvVTMList = New System.Windows.Forms.DataGridView()
        Me.SLNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChkBox = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FilesList = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PnlFilesDisplay.SuspendLayout()
        CType(Me.DgvVTMList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(261, 384)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.BtnCancel.TabIndex = 10
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnDownload
        '
        Me.BtnDownload.Location = New System.Drawing.Point(180, 384)
        Me.BtnDownload.Name = "BtnDownload"
        Me.BtnDownload.Size = New System.Drawing.Size(75, 23)
        Me.BtnDownload.TabIndex = 9
        Me.BtnDownload.Text = "Download"
        Me.BtnDownload.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(98, 384)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(75, 23)
        Me.BtnDelete.TabIndex = 8
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'ChkSelectAll
        '
        Me.ChkSelectAll.AutoSize = True
        Me.ChkSelectAll.Location = New System.Drawing.Point(15, 388)
        Me.ChkSelectAll.Name = "ChkSelectAll"
        Me.ChkSelectAll.Size = New System.Drawing.Size(70, 17)
        Me.ChkSelectAll.TabIndex = 6
        Me.ChkSelectAll.Text = "Select All"
        Me.ChkSelectAll.UseVisualStyleBackColor = True
        '
        'LblDescription
        '
        Me.LblDescription.AutoSize = True
        Me.LblDescription.Location = New System.Drawing.Point(13, 410)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(0, 13)
        Me.LblDescription.TabIndex = 7
        '
        'PBDownload
        '
        Me.PBDownload.Location = New System.Drawing.Point(20, 414)
        Me.PBDownload.Name = "PBDownload"
        Me.PBDownload.Size = New System.Drawing.Size(130, 23)
        Me.PBDownload.TabIndex = 11
        Me.PBDownload.Visible = False
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.Location = New System.Drawing.Point(187, 424)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(0, 13)
        Me.lblCount.TabIndex = 12
        '
        'LblTitle
        '
        Me.LblTitle.AutoSize = True
        Me.LblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.Location = New System.Drawing.Point(15, 15)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(70, 13)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Select files"
        '
        'PnlFilesDisplay
        '
        Me.PnlFilesDisplay.AutoSize = True
        Me.PnlFilesDisplay.Controls.Add(Me.DgvVTMList)
        Me.PnlFilesDisplay.Location = New System.Drawing.Point(12, 12)
        Me.PnlFilesDisplay.Name = "PnlFilesDisplay"
        Me.PnlFilesDisplay.Size = New System.Drawing.Size(312, 344)
        Me.PnlFilesDisplay.TabIndex = 5
        '
        'DgvVTMList
        '
        Me.DgvVTMList.AllowUserToAddRows = False
        Me.DgvVTMList.AllowUserToDeleteRows = False
        Me.DgvVTMList.AllowUserToResizeColumns = False
        Me.DgvVTMList.AllowUserToResizeRows = False
        Me.DgvVTMList.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DgvVTMList.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DgvVTMList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvVTMList.ColumnHeadersVisible = False
        Me.DgvVTMList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SLNO, Me.ChkBox, Me.FilesList})
        Me.DgvVTMList.GridColor = System.Drawing.SystemColors.HotTrack
        Me.DgvVTMList.Location = New System.Drawing.Point(6, 19)
        Me.DgvVTMList.MultiSelect = False
        Me.DgvVTMList.Name = "DgvVTMList"
        Me.DgvVTMList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DgvVTMList.RowHeadersVisible = False
        Me.DgvVTMList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvVTMList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvVTMList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvVTMList.Size = New System.Drawing.Size(302, 316)
        Me.DgvVTMList.TabIndex = 1
        '
        'SLNO
        '
        Me.SLNO.HeaderText = ""
        Me.SLNO.Name = "SLNO"
        Me.SLNO.ReadOnly = True
        Me.SLNO.Width = 30
        '
        'ChkBox
        '
        Me.ChkBox.HeaderText = ""
        Me.ChkBox.Name = "ChkBox"
        Me.ChkBox.Width = 30
        '
        'FilesList
        '
        Me.FilesList.HeaderText = ""
        Me.FilesList.Name = "FilesList"
        Me.FilesList.ReadOnly = True
        Me.FilesList.Width = 255
        '
        'VTMobileDataDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCancel
        Me.ClientSize = New System.Drawing.Size(357, 446)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.PBDownload)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnDownload)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.ChkSelectAll)
        Me.Controls.Add(Me.PnlFilesDisplay)
        Me.Controls.Add(Me.LblDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VTMobileDataDisplay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VTMDataDisplay"
        Me.PnlFilesDisplay.ResumeLayout(False)
        CType(Me.DgvVTMList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnDownload As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents ChkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents LblDescription As System.Windows.Forms.Label
    Friend WithEvents PBDownload As System.Windows.Forms.ProgressBar
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents PnlFilesDisplay As System.Windows.Forms.Panel
    Friend WithEvents DgvVTMList As System.Windows.Forms.DataGridView
    Friend WithEvents SLNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChkBox As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FilesList As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

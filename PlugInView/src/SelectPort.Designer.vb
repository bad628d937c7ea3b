<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectPort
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectPort))
        Me.DgvComportList = New System.Windows.Forms.DataGridView()
        Me.ChkBox = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SLNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ToolTipTextBox = New System.Windows.Forms.TextBox()
        Me.ErrorLabel1 = New System.Windows.Forms.Label()
        Me.ErrorLabel2 = New System.Windows.Forms.Label()
        Me.ErrorLabel3 = New System.Windows.Forms.Label()
        Me.ErrorLabel4 = New System.Windows.Forms.Label()
        Me.SLabel2 = New System.Windows.Forms.Label()
        Me.SLabel1 = New System.Windows.Forms.Label()
        Me.SLabel3 = New System.Windows.Forms.Label()
        Me.HelpLabel1 = New System.Windows.Forms.Label()
        Me.HelpLabel2 = New System.Windows.Forms.Label()
        CType(Me.DgvComportList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DgvComportList
        '
        Me.DgvComportList.AllowUserToAddRows = False
        Me.DgvComportList.AllowUserToDeleteRows = False
        Me.DgvComportList.AllowUserToResizeColumns = False
        Me.DgvComportList.AllowUserToResizeRows = False
        Me.DgvComportList.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DgvComportList.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvComportList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvComportList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvComportList.ColumnHeadersVisible = False
        Me.DgvComportList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ChkBox, Me.SLNO, Me.Column1})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvComportList.DefaultCellStyle = DataGridViewCellStyle5
        Me.DgvComportList.GridColor = System.Drawing.SystemColors.HotTrack
        Me.DgvComportList.Location = New System.Drawing.Point(160, 56)
        Me.DgvComportList.MultiSelect = False
        Me.DgvComportList.Name = "DgvComportList"
        Me.DgvComportList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvComportList.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DgvComportList.RowHeadersVisible = False
        Me.DgvComportList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvComportList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvComportList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvComportList.Size = New System.Drawing.Size(296, 236)
        Me.DgvComportList.TabIndex = 2
        '
        'ChkBox
        '
        Me.ChkBox.HeaderText = ""
        Me.ChkBox.Name = "ChkBox"
        Me.ChkBox.Width = 30
        '
        'SLNO
        '
        Me.SLNO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.SLNO.HeaderText = ""
        Me.SLNO.Name = "SLNO"
        Me.SLNO.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.White
        Me.btnOk.Enabled = False
        Me.btnOk.Location = New System.Drawing.Point(269, 295)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "&OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(364, 295)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.Image = My.Resources.Resources.SelectPortFlukelogo1
        Me.PictureBox1.Location = New System.Drawing.Point(-8, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(473, 50)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(88, 162)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(29, 13)
        Me.LinkLabel1.TabIndex = 8
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Help"
        '
        'ToolTipTextBox
        '
        Me.ToolTipTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ToolTipTextBox.ForeColor = System.Drawing.Color.White
        Me.ToolTipTextBox.Location = New System.Drawing.Point(177, 276)
        Me.ToolTipTextBox.Name = "ToolTipTextBox"
        Me.ToolTipTextBox.Size = New System.Drawing.Size(100, 13)
        Me.ToolTipTextBox.TabIndex = 10
        '
        'ErrorLabel1
        '
        Me.ErrorLabel1.AutoSize = True
        Me.ErrorLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLabel1.ForeColor = System.Drawing.Color.Red
        Me.ErrorLabel1.Location = New System.Drawing.Point(6, 221)
        Me.ErrorLabel1.Name = "ErrorLabel1"
        Me.ErrorLabel1.Size = New System.Drawing.Size(142, 13)
        Me.ErrorLabel1.TabIndex = 11
        Me.ErrorLabel1.Text = "Please restart VT305    "
        '
        'ErrorLabel2
        '
        Me.ErrorLabel2.AutoSize = True
        Me.ErrorLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLabel2.ForeColor = System.Drawing.Color.Red
        Me.ErrorLabel2.Location = New System.Drawing.Point(6, 236)
        Me.ErrorLabel2.Name = "ErrorLabel2"
        Me.ErrorLabel2.Size = New System.Drawing.Size(110, 13)
        Me.ErrorLabel2.TabIndex = 12
        Me.ErrorLabel2.Text = "device to show its"
        '
        'ErrorLabel3
        '
        Me.ErrorLabel3.AutoSize = True
        Me.ErrorLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLabel3.ForeColor = System.Drawing.Color.Red
        Me.ErrorLabel3.Location = New System.Drawing.Point(6, 252)
        Me.ErrorLabel3.Name = "ErrorLabel3"
        Me.ErrorLabel3.Size = New System.Drawing.Size(134, 13)
        Me.ErrorLabel3.TabIndex = 13
        Me.ErrorLabel3.Text = "COM# in the list. Click"
        '
        'ErrorLabel4
        '
        Me.ErrorLabel4.AutoSize = True
        Me.ErrorLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrorLabel4.ForeColor = System.Drawing.Color.Red
        Me.ErrorLabel4.Location = New System.Drawing.Point(6, 268)
        Me.ErrorLabel4.Name = "ErrorLabel4"
        Me.ErrorLabel4.Size = New System.Drawing.Size(124, 13)
        Me.ErrorLabel4.TabIndex = 14
        Me.ErrorLabel4.Text = "Cancel and try again"
        '
        'SLabel2
        '
        Me.SLabel2.AutoSize = True
        Me.SLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SLabel2.Location = New System.Drawing.Point(6, 80)
        Me.SLabel2.Name = "SLabel2"
        Me.SLabel2.Size = New System.Drawing.Size(99, 13)
        Me.SLabel2.TabIndex = 15
        Me.SLabel2.Text = "the list and then"
        '
        'SLabel1
        '
        Me.SLabel1.AutoSize = True
        Me.SLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SLabel1.Location = New System.Drawing.Point(6, 65)
        Me.SLabel1.Name = "SLabel1"
        Me.SLabel1.Size = New System.Drawing.Size(152, 13)
        Me.SLabel1.TabIndex = 16
        Me.SLabel1.Text = "Please select a port from "
        '
        'SLabel3
        '
        Me.SLabel3.AutoSize = True
        Me.SLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SLabel3.Location = New System.Drawing.Point(6, 95)
        Me.SLabel3.Name = "SLabel3"
        Me.SLabel3.Size = New System.Drawing.Size(135, 13)
        Me.SLabel3.TabIndex = 17
        Me.SLabel3.Text = "press""OK"" to Continue"
        '
        'HelpLabel1
        '
        Me.HelpLabel1.AutoSize = True
        Me.HelpLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel1.Location = New System.Drawing.Point(6, 146)
        Me.HelpLabel1.Name = "HelpLabel1"
        Me.HelpLabel1.Size = New System.Drawing.Size(139, 13)
        Me.HelpLabel1.TabIndex = 18
        Me.HelpLabel1.Text = "Having communication "
        '
        'HelpLabel2
        '
        Me.HelpLabel2.AutoSize = True
        Me.HelpLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpLabel2.Location = New System.Drawing.Point(6, 162)
        Me.HelpLabel2.Name = "HelpLabel2"
        Me.HelpLabel2.Size = New System.Drawing.Size(86, 13)
        Me.HelpLabel2.TabIndex = 19
        Me.HelpLabel2.Text = "problem, click"
        '
        'SelectPort
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(456, 324)
        Me.ControlBox = False
        Me.Controls.Add(Me.HelpLabel2)
        Me.Controls.Add(Me.HelpLabel1)
        Me.Controls.Add(Me.SLabel3)
        Me.Controls.Add(Me.SLabel1)
        Me.Controls.Add(Me.SLabel2)
        Me.Controls.Add(Me.ErrorLabel4)
        Me.Controls.Add(Me.ErrorLabel3)
        Me.Controls.Add(Me.ErrorLabel2)
        Me.Controls.Add(Me.ErrorLabel1)
        Me.Controls.Add(Me.ToolTipTextBox)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.DgvComportList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelectPort"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ansur Instrument Link Control"
        Me.TopMost = True
        CType(Me.DgvComportList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DgvComportList As System.Windows.Forms.DataGridView
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ChkBox As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SLNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTipTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ErrorLabel1 As System.Windows.Forms.Label
    Friend WithEvents ErrorLabel2 As System.Windows.Forms.Label
    Friend WithEvents ErrorLabel3 As System.Windows.Forms.Label
    Friend WithEvents ErrorLabel4 As System.Windows.Forms.Label
    Friend WithEvents SLabel2 As System.Windows.Forms.Label
    Friend WithEvents SLabel1 As System.Windows.Forms.Label
    Friend WithEvents SLabel3 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel1 As System.Windows.Forms.Label
    Friend WithEvents HelpLabel2 As System.Windows.Forms.Label
End Class

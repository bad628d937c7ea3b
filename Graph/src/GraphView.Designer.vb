<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GraphView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GraphView))
        Me.lblGraphTitle = New System.Windows.Forms.Label()
        Me.lblFrameRate = New System.Windows.Forms.Label()
        Me.lblshape = New System.Windows.Forms.Label()
        Me.lblAvgValue = New System.Windows.Forms.Label()
        Me.lblAvgCaption = New System.Windows.Forms.Label()
        Me.lblLeakRateValue = New System.Windows.Forms.Label()
        Me.lblLeakRate = New System.Windows.Forms.Label()
        Me.lblVolumeLostValue = New System.Windows.Forms.Label()
        Me.lblVolumeLost = New System.Windows.Forms.Label()
        Me.lblStackedValue = New System.Windows.Forms.Label()
        Me.lblStackedCaption = New System.Windows.Forms.Label()
        Me.lblMaxValue = New System.Windows.Forms.Label()
        Me.lblMaxCaption = New System.Windows.Forms.Label()
        Me.lblMinValue = New System.Windows.Forms.Label()
        Me.lblMinCaption = New System.Windows.Forms.Label()
        Me.lblCurrentValue = New System.Windows.Forms.Label()
        Me.lblCurrentCaption = New System.Windows.Forms.Label()
        Me.btnShowCursor = New System.Windows.Forms.Button()
        Me.lblElapsedTimeValue = New System.Windows.Forms.Label()
        Me.lblSamplingPeriodValue = New System.Windows.Forms.Label()
        Me.lblStPCTimeValue = New System.Windows.Forms.Label()
        Me.lblElapsedTime = New System.Windows.Forms.Label()
        Me.lblSamplingPeriod = New System.Windows.Forms.Label()
        Me.lblstPcTime = New System.Windows.Forms.Label()
        Me.xglLegend3 = New Graph.LegendView()
        Me.xglLegend4 = New Graph.LegendView()
        Me.xglLegend0 = New Graph.LegendView()
        Me.xglLegend2 = New Graph.LegendView()
        Me.xglLegend1 = New Graph.LegendView()
        Me.xgsScaleX = New Graph.ScaleXView()
        Me.xgsScaleY = New Graph.ScaleYView()
        Me.AxiPlotX1 = New AxiPlotLibrary.AxiPlotX()
        CType(Me.AxiPlotX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblGraphTitle
        '
        Me.lblGraphTitle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGraphTitle.AutoSize = True
        Me.lblGraphTitle.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGraphTitle.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblGraphTitle.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblGraphTitle.Location = New System.Drawing.Point(236, 2)
        Me.lblGraphTitle.Name = "lblGraphTitle"
        Me.lblGraphTitle.Size = New System.Drawing.Size(147, 18)
        Me.lblGraphTitle.TabIndex = 2
        Me.lblGraphTitle.Text = "(No Items Selected)"
        '
        'lblFrameRate
        '
        Me.lblFrameRate.AutoSize = True
        Me.lblFrameRate.BackColor = System.Drawing.Color.Black
        Me.lblFrameRate.Location = New System.Drawing.Point(511, 344)
        Me.lblFrameRate.Name = "lblFrameRate"
        Me.lblFrameRate.Size = New System.Drawing.Size(42, 13)
        Me.lblFrameRate.TabIndex = 6
        Me.lblFrameRate.Text = "00 FPS"
        Me.lblFrameRate.Visible = False
        '
        'lblshape
        '
        Me.lblshape.BackColor = System.Drawing.Color.Black
        Me.lblshape.Location = New System.Drawing.Point(3, 324)
        Me.lblshape.Name = "lblshape"
        Me.lblshape.Size = New System.Drawing.Size(1053, 46)
        Me.lblshape.TabIndex = 14
        '
        'lblAvgValue
        '
        Me.lblAvgValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAvgValue.AutoSize = True
        Me.lblAvgValue.BackColor = System.Drawing.Color.Black
        Me.lblAvgValue.ForeColor = System.Drawing.Color.White
        Me.lblAvgValue.Location = New System.Drawing.Point(1000, 77)
        Me.lblAvgValue.Name = "lblAvgValue"
        Me.lblAvgValue.Size = New System.Drawing.Size(22, 13)
        Me.lblAvgValue.TabIndex = 59
        Me.lblAvgValue.Text = "0.0"
        '
        'lblAvgCaption
        '
        Me.lblAvgCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAvgCaption.AutoSize = True
        Me.lblAvgCaption.BackColor = System.Drawing.Color.Black
        Me.lblAvgCaption.ForeColor = System.Drawing.Color.White
        Me.lblAvgCaption.Location = New System.Drawing.Point(929, 77)
        Me.lblAvgCaption.Name = "lblAvgCaption"
        Me.lblAvgCaption.Size = New System.Drawing.Size(32, 13)
        Me.lblAvgCaption.TabIndex = 58
        Me.lblAvgCaption.Text = "Avg :"
        Me.lblAvgCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLeakRateValue
        '
        Me.lblLeakRateValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLeakRateValue.AutoSize = True
        Me.lblLeakRateValue.BackColor = System.Drawing.Color.Black
        Me.lblLeakRateValue.ForeColor = System.Drawing.Color.White
        Me.lblLeakRateValue.Location = New System.Drawing.Point(1000, 96)
        Me.lblLeakRateValue.Name = "lblLeakRateValue"
        Me.lblLeakRateValue.Size = New System.Drawing.Size(22, 13)
        Me.lblLeakRateValue.TabIndex = 57
        Me.lblLeakRateValue.Text = "0.0"
        Me.lblLeakRateValue.Visible = False
        '
        'lblLeakRate
        '
        Me.lblLeakRate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLeakRate.AutoSize = True
        Me.lblLeakRate.BackColor = System.Drawing.Color.Black
        Me.lblLeakRate.ForeColor = System.Drawing.Color.White
        Me.lblLeakRate.Location = New System.Drawing.Point(926, 95)
        Me.lblLeakRate.Name = "lblLeakRate"
        Me.lblLeakRate.Size = New System.Drawing.Size(63, 13)
        Me.lblLeakRate.TabIndex = 56
        Me.lblLeakRate.Text = "Leak Rate :"
        Me.lblLeakRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLeakRate.Visible = False
        '
        'lblVolumeLostValue
        '
        Me.lblVolumeLostValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVolumeLostValue.AutoSize = True
        Me.lblVolumeLostValue.BackColor = System.Drawing.Color.Black
        Me.lblVolumeLostValue.ForeColor = System.Drawing.Color.White
        Me.lblVolumeLostValue.Location = New System.Drawing.Point(1000, 112)
        Me.lblVolumeLostValue.Name = "lblVolumeLostValue"
        Me.lblVolumeLostValue.Size = New System.Drawing.Size(22, 13)
        Me.lblVolumeLostValue.TabIndex = 55
        Me.lblVolumeLostValue.Text = "0.0"
        Me.lblVolumeLostValue.Visible = False
        '
        'lblVolumeLost
        '
        Me.lblVolumeLost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVolumeLost.AutoSize = True
        Me.lblVolumeLost.BackColor = System.Drawing.Color.Black
        Me.lblVolumeLost.ForeColor = System.Drawing.Color.White
        Me.lblVolumeLost.Location = New System.Drawing.Point(929, 115)
        Me.lblVolumeLost.Name = "lblVolumeLost"
        Me.lblVolumeLost.Size = New System.Drawing.Size(71, 13)
        Me.lblVolumeLost.TabIndex = 54
        Me.lblVolumeLost.Text = "Volume Lost :"
        Me.lblVolumeLost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVolumeLost.Visible = False
        '
        'lblStackedValue
        '
        Me.lblStackedValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStackedValue.AutoSize = True
        Me.lblStackedValue.BackColor = System.Drawing.Color.Black
        Me.lblStackedValue.ForeColor = System.Drawing.Color.White
        Me.lblStackedValue.Location = New System.Drawing.Point(1000, 95)
        Me.lblStackedValue.Name = "lblStackedValue"
        Me.lblStackedValue.Size = New System.Drawing.Size(22, 13)
        Me.lblStackedValue.TabIndex = 53
        Me.lblStackedValue.Text = "0.0"
        Me.lblStackedValue.Visible = False
        '
        'lblStackedCaption
        '
        Me.lblStackedCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStackedCaption.AutoSize = True
        Me.lblStackedCaption.BackColor = System.Drawing.Color.Black
        Me.lblStackedCaption.ForeColor = System.Drawing.Color.White
        Me.lblStackedCaption.Location = New System.Drawing.Point(926, 94)
        Me.lblStackedCaption.Name = "lblStackedCaption"
        Me.lblStackedCaption.Size = New System.Drawing.Size(53, 13)
        Me.lblStackedCaption.TabIndex = 52
        Me.lblStackedCaption.Text = "Stacked :"
        Me.lblStackedCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStackedCaption.Visible = False
        '
        'lblMaxValue
        '
        Me.lblMaxValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMaxValue.AutoSize = True
        Me.lblMaxValue.BackColor = System.Drawing.Color.Black
        Me.lblMaxValue.ForeColor = System.Drawing.Color.White
        Me.lblMaxValue.Location = New System.Drawing.Point(1000, 59)
        Me.lblMaxValue.Name = "lblMaxValue"
        Me.lblMaxValue.Size = New System.Drawing.Size(22, 13)
        Me.lblMaxValue.TabIndex = 51
        Me.lblMaxValue.Text = "0.0"
        '
        'lblMaxCaption
        '
        Me.lblMaxCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMaxCaption.AutoSize = True
        Me.lblMaxCaption.BackColor = System.Drawing.Color.Black
        Me.lblMaxCaption.ForeColor = System.Drawing.Color.White
        Me.lblMaxCaption.Location = New System.Drawing.Point(929, 59)
        Me.lblMaxCaption.Name = "lblMaxCaption"
        Me.lblMaxCaption.Size = New System.Drawing.Size(33, 13)
        Me.lblMaxCaption.TabIndex = 50
        Me.lblMaxCaption.Text = "Max :"
        Me.lblMaxCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMinValue
        '
        Me.lblMinValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMinValue.AutoSize = True
        Me.lblMinValue.BackColor = System.Drawing.Color.Black
        Me.lblMinValue.ForeColor = System.Drawing.Color.White
        Me.lblMinValue.Location = New System.Drawing.Point(1000, 41)
        Me.lblMinValue.Name = "lblMinValue"
        Me.lblMinValue.Size = New System.Drawing.Size(22, 13)
        Me.lblMinValue.TabIndex = 49
        Me.lblMinValue.Text = "0.0"
        '
        'lblMinCaption
        '
        Me.lblMinCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMinCaption.AutoSize = True
        Me.lblMinCaption.BackColor = System.Drawing.Color.Black
        Me.lblMinCaption.ForeColor = System.Drawing.Color.White
        Me.lblMinCaption.Location = New System.Drawing.Point(929, 41)
        Me.lblMinCaption.Name = "lblMinCaption"
        Me.lblMinCaption.Size = New System.Drawing.Size(30, 13)
        Me.lblMinCaption.TabIndex = 48
        Me.lblMinCaption.Text = "Min :"
        Me.lblMinCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCurrentValue
        '
        Me.lblCurrentValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrentValue.AutoSize = True
        Me.lblCurrentValue.BackColor = System.Drawing.Color.Black
        Me.lblCurrentValue.ForeColor = System.Drawing.Color.White
        Me.lblCurrentValue.Location = New System.Drawing.Point(1000, 22)
        Me.lblCurrentValue.Name = "lblCurrentValue"
        Me.lblCurrentValue.Size = New System.Drawing.Size(22, 13)
        Me.lblCurrentValue.TabIndex = 47
        Me.lblCurrentValue.Text = "0.0"
        '
        'lblCurrentCaption
        '
        Me.lblCurrentCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrentCaption.AutoSize = True
        Me.lblCurrentCaption.BackColor = System.Drawing.Color.Black
        Me.lblCurrentCaption.ForeColor = System.Drawing.Color.White
        Me.lblCurrentCaption.Location = New System.Drawing.Point(929, 22)
        Me.lblCurrentCaption.Name = "lblCurrentCaption"
        Me.lblCurrentCaption.Size = New System.Drawing.Size(47, 13)
        Me.lblCurrentCaption.TabIndex = 46
        Me.lblCurrentCaption.Text = "Current :"
        Me.lblCurrentCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnShowCursor
        '
        Me.btnShowCursor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowCursor.BackColor = System.Drawing.Color.Gray
        Me.btnShowCursor.Location = New System.Drawing.Point(940, 249)
        Me.btnShowCursor.Name = "btnShowCursor"
        Me.btnShowCursor.Size = New System.Drawing.Size(83, 23)
        Me.btnShowCursor.TabIndex = 60
        Me.btnShowCursor.Text = " Show Cursor"
        Me.btnShowCursor.UseVisualStyleBackColor = True
        Me.btnShowCursor.Visible = False
        '
        'lblElapsedTimeValue
        '
        Me.lblElapsedTimeValue.AutoSize = True
        Me.lblElapsedTimeValue.BackColor = System.Drawing.Color.Gray
        Me.lblElapsedTimeValue.Location = New System.Drawing.Point(808, 311)
        Me.lblElapsedTimeValue.Name = "lblElapsedTimeValue"
        Me.lblElapsedTimeValue.Size = New System.Drawing.Size(0, 13)
        Me.lblElapsedTimeValue.TabIndex = 64
        Me.lblElapsedTimeValue.Visible = False
        '
        'lblSamplingPeriodValue
        '
        Me.lblSamplingPeriodValue.AutoSize = True
        Me.lblSamplingPeriodValue.BackColor = System.Drawing.Color.Gray
        Me.lblSamplingPeriodValue.Location = New System.Drawing.Point(559, 311)
        Me.lblSamplingPeriodValue.Name = "lblSamplingPeriodValue"
        Me.lblSamplingPeriodValue.Size = New System.Drawing.Size(0, 13)
        Me.lblSamplingPeriodValue.TabIndex = 65
        Me.lblSamplingPeriodValue.Visible = False
        '
        'lblStPCTimeValue
        '
        Me.lblStPCTimeValue.AutoSize = True
        Me.lblStPCTimeValue.BackColor = System.Drawing.Color.Gray
        Me.lblStPCTimeValue.Location = New System.Drawing.Point(277, 311)
        Me.lblStPCTimeValue.Name = "lblStPCTimeValue"
        Me.lblStPCTimeValue.Size = New System.Drawing.Size(0, 13)
        Me.lblStPCTimeValue.TabIndex = 66
        Me.lblStPCTimeValue.Visible = False
        '
        'lblElapsedTime
        '
        Me.lblElapsedTime.AutoSize = True
        Me.lblElapsedTime.BackColor = System.Drawing.Color.Black
        Me.lblElapsedTime.Location = New System.Drawing.Point(683, 311)
        Me.lblElapsedTime.Name = "lblElapsedTime"
        Me.lblElapsedTime.Size = New System.Drawing.Size(71, 13)
        Me.lblElapsedTime.TabIndex = 62
        Me.lblElapsedTime.Text = "Elapsed Time"
        Me.lblElapsedTime.Visible = False
        '
        'lblSamplingPeriod
        '
        Me.lblSamplingPeriod.AutoSize = True
        Me.lblSamplingPeriod.BackColor = System.Drawing.Color.Black
        Me.lblSamplingPeriod.Location = New System.Drawing.Point(434, 311)
        Me.lblSamplingPeriod.Name = "lblSamplingPeriod"
        Me.lblSamplingPeriod.Size = New System.Drawing.Size(83, 13)
        Me.lblSamplingPeriod.TabIndex = 63
        Me.lblSamplingPeriod.Text = "Sampling Period"
        Me.lblSamplingPeriod.Visible = False
        '
        'lblstPcTime
        '
        Me.lblstPcTime.AutoSize = True
        Me.lblstPcTime.BackColor = System.Drawing.Color.Black
        Me.lblstPcTime.Location = New System.Drawing.Point(129, 318)
        Me.lblstPcTime.Name = "lblstPcTime"
        Me.lblstPcTime.Size = New System.Drawing.Size(119, 13)
        Me.lblstPcTime.TabIndex = 61
        Me.lblstPcTime.Text = "Started Time( PC Time )"
        Me.lblstPcTime.Visible = False
        '
        'xglLegend3
        '
        Me.xglLegend3.BackColor = System.Drawing.Color.Black
        Me.xglLegend3.BackColour = System.Drawing.Color.Black
        Me.xglLegend3.Caption = "Limits"
        Me.xglLegend3.ForeColour = System.Drawing.Color.Green
        Me.xglLegend3.Location = New System.Drawing.Point(301, 337)
        Me.xglLegend3.Name = "xglLegend3"
        Me.xglLegend3.Size = New System.Drawing.Size(79, 24)
        Me.xglLegend3.TabIndex = 10
        Me.xglLegend3.Value = True
        Me.xglLegend3.Visble = False
        '
        'xglLegend4
        '
        Me.xglLegend4.BackColor = System.Drawing.Color.Black
        Me.xglLegend4.BackColour = System.Drawing.Color.Black
        Me.xglLegend4.Caption = "Average"
        Me.xglLegend4.ForeColour = System.Drawing.SystemColors.HighlightText
        Me.xglLegend4.Location = New System.Drawing.Point(386, 337)
        Me.xglLegend4.Name = "xglLegend4"
        Me.xglLegend4.Size = New System.Drawing.Size(100, 24)
        Me.xglLegend4.TabIndex = 25
        Me.xglLegend4.Value = True
        Me.xglLegend4.Visble = False
        '
        'xglLegend0
        '
        Me.xglLegend0.BackColor = System.Drawing.Color.Black
        Me.xglLegend0.BackColour = System.Drawing.Color.Black
        Me.xglLegend0.Caption = "Detect level"
        Me.xglLegend0.ForeColour = System.Drawing.Color.Cyan
        Me.xglLegend0.Location = New System.Drawing.Point(10, 336)
        Me.xglLegend0.Name = "xglLegend0"
        Me.xglLegend0.Size = New System.Drawing.Size(124, 24)
        Me.xglLegend0.TabIndex = 7
        Me.xglLegend0.Value = True
        Me.xglLegend0.Visble = True
        '
        'xglLegend2
        '
        Me.xglLegend2.BackColor = System.Drawing.Color.Black
        Me.xglLegend2.BackColour = System.Drawing.Color.Black
        Me.xglLegend2.Caption = "20507::Min"
        Me.xglLegend2.ForeColour = System.Drawing.Color.Blue
        Me.xglLegend2.Location = New System.Drawing.Point(216, 337)
        Me.xglLegend2.Name = "xglLegend2"
        Me.xglLegend2.Size = New System.Drawing.Size(79, 24)
        Me.xglLegend2.TabIndex = 9
        Me.xglLegend2.Value = True
        Me.xglLegend2.Visble = False
        '
        'xglLegend1
        '
        Me.xglLegend1.BackColor = System.Drawing.Color.Black
        Me.xglLegend1.BackColour = System.Drawing.Color.Black
        Me.xglLegend1.Caption = "20629::Max"
        Me.xglLegend1.ForeColour = System.Drawing.Color.Red
        Me.xglLegend1.Location = New System.Drawing.Point(133, 337)
        Me.xglLegend1.Name = "xglLegend1"
        Me.xglLegend1.Size = New System.Drawing.Size(79, 24)
        Me.xglLegend1.TabIndex = 8
        Me.xglLegend1.Value = True
        Me.xglLegend1.Visble = False
        '
        'xgsScaleX
        '
        Me.xgsScaleX.AutoScale = True
        Me.xgsScaleX.BackColor = System.Drawing.Color.Black
        Me.xgsScaleX.Location = New System.Drawing.Point(560, 342)
        Me.xgsScaleX.Name = "xgsScaleX"
        Me.xgsScaleX.Size = New System.Drawing.Size(90, 19)
        Me.xgsScaleX.Style = Graph.ScaleXView.StyleBorder.None
        Me.xgsScaleX.TabIndex = 13
        '
        'xgsScaleY
        '
        Me.xgsScaleY.AutoScale = True
        Me.xgsScaleY.BackColor = System.Drawing.Color.Black
        Me.xgsScaleY.Location = New System.Drawing.Point(0, 2)
        Me.xgsScaleY.Name = "xgsScaleY"
        Me.xgsScaleY.Size = New System.Drawing.Size(20, 90)
        Me.xgsScaleY.Style = Graph.ScaleYView.StyleBorder.None
        Me.xgsScaleY.TabIndex = 12
        '
        'AxiPlotX1
        '
        Me.AxiPlotX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxiPlotX1.Enabled = True
        Me.AxiPlotX1.Location = New System.Drawing.Point(3, 5)
        Me.AxiPlotX1.Name = "AxiPlotX1"
        Me.AxiPlotX1.OcxState = CType(resources.GetObject("AxiPlotX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxiPlotX1.Size = New System.Drawing.Size(1050, 326)
        Me.AxiPlotX1.TabIndex = 1
        '
        'GraphView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Controls.Add(Me.lblStPCTimeValue)
        Me.Controls.Add(Me.lblSamplingPeriodValue)
        Me.Controls.Add(Me.lblElapsedTimeValue)
        Me.Controls.Add(Me.lblSamplingPeriod)
        Me.Controls.Add(Me.lblElapsedTime)
        Me.Controls.Add(Me.lblstPcTime)
        Me.Controls.Add(Me.btnShowCursor)
        Me.Controls.Add(Me.lblAvgValue)
        Me.Controls.Add(Me.lblAvgCaption)
        Me.Controls.Add(Me.lblLeakRateValue)
        Me.Controls.Add(Me.lblLeakRate)
        Me.Controls.Add(Me.lblVolumeLostValue)
        Me.Controls.Add(Me.lblVolumeLost)
        Me.Controls.Add(Me.lblStackedValue)
        Me.Controls.Add(Me.lblStackedCaption)
        Me.Controls.Add(Me.lblMaxValue)
        Me.Controls.Add(Me.lblMaxCaption)
        Me.Controls.Add(Me.lblMinValue)
        Me.Controls.Add(Me.lblMinCaption)
        Me.Controls.Add(Me.lblCurrentValue)
        Me.Controls.Add(Me.lblCurrentCaption)
        Me.Controls.Add(Me.xglLegend3)
        Me.Controls.Add(Me.xglLegend4)
        Me.Controls.Add(Me.xglLegend0)
        Me.Controls.Add(Me.lblFrameRate)
        Me.Controls.Add(Me.xglLegend2)
        Me.Controls.Add(Me.xglLegend1)
        Me.Controls.Add(Me.xgsScaleX)
        Me.Controls.Add(Me.xgsScaleY)
        Me.Controls.Add(Me.lblGraphTitle)
        Me.Controls.Add(Me.lblshape)
        Me.Controls.Add(Me.AxiPlotX1)
        Me.Name = "GraphView"
        Me.Size = New System.Drawing.Size(1056, 368)
        CType(Me.AxiPlotX1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents AxiPlotX1 As AxiPlotLibrary.AxiPlotX
    Friend WithEvents lblGraphTitle As System.Windows.Forms.Label
    Friend WithEvents lblFrameRate As System.Windows.Forms.Label
    Friend WithEvents xglLegend0 As Graph.LegendView
    Friend WithEvents xglLegend1 As Graph.LegendView
    Friend WithEvents xglLegend2 As Graph.LegendView
    Friend WithEvents xglLegend3 As Graph.LegendView
    Friend WithEvents xgsScaleY As Graph.ScaleYView
    Friend WithEvents xgsScaleX As Graph.ScaleXView
    Friend WithEvents lblshape As System.Windows.Forms.Label
    Friend WithEvents xglLegend4 As Graph.LegendView
    Friend WithEvents lblAvgValue As System.Windows.Forms.Label
    Friend WithEvents lblAvgCaption As System.Windows.Forms.Label
    Friend WithEvents lblLeakRateValue As System.Windows.Forms.Label
    Friend WithEvents lblLeakRate As System.Windows.Forms.Label
    Friend WithEvents lblVolumeLostValue As System.Windows.Forms.Label
    Friend WithEvents lblVolumeLost As System.Windows.Forms.Label
    Friend WithEvents lblStackedValue As System.Windows.Forms.Label
    Friend WithEvents lblStackedCaption As System.Windows.Forms.Label
    Friend WithEvents lblMaxValue As System.Windows.Forms.Label
    Friend WithEvents lblMaxCaption As System.Windows.Forms.Label
    Friend WithEvents lblMinValue As System.Windows.Forms.Label
    Friend WithEvents lblMinCaption As System.Windows.Forms.Label
    Friend WithEvents lblCurrentValue As System.Windows.Forms.Label
    Friend WithEvents lblCurrentCaption As System.Windows.Forms.Label
    Friend WithEvents btnShowCursor As System.Windows.Forms.Button
    Friend WithEvents lblElapsedTimeValue As System.Windows.Forms.Label
    Friend WithEvents lblSamplingPeriodValue As System.Windows.Forms.Label
    Friend WithEvents lblStPCTimeValue As System.Windows.Forms.Label
    Friend WithEvents lblElapsedTime As System.Windows.Forms.Label
    Friend WithEvents lblSamplingPeriod As System.Windows.Forms.Label
    Friend WithEvents lblstPcTime As System.Windows.Forms.Label

End Class

''' <summary>
''' A vertical strip of five clickable images that raises ScaleAction so its host can zoom, shift or
''' toggle autoscale on the Y axis. Each image has a click handler, and double-clicks forward to it.
''' All handlers share the inProgress flag. The autoscale flag chooses which of two image lists
''' supplies the five pictures. Showing or hiding a button reruns the resize layout, which stacks
''' the visible images from the top and sizes the control to fit them.
''' </summary>
Public Class ScaleYView

#Region "Member Vartiables"

	''' <summary>
	''' When auto scale true the images of autoscaleyimages is displayed
	''' </summary>
	''' <remarks></remarks>
	Private autoScaleTrue As Boolean

	''' <summary>
	''' Prevent re-entrancy on button press
	''' </summary>
	Private inProgress As Boolean

#End Region

#Region "Scale Actions"

	''' <summary>
	''' The click handlers raise this synchronously, with inProgress set until every handler
	''' returns.
	''' </summary>
	Event ScaleAction(ByVal egsAction As EGraphScaleAction)
	''' <summary>
	''' The base values run 0 to 4 in the same order as imgScale0 to imgScale4 from top to bottom.
	''' ZoomIn, ScaleUp, ScaleDown and ZoomOut alias values 0, 1, 3 and 4.
	''' </summary>
	Enum EGraphScaleAction
		IncreaseScale
		ShiftViewPointUp
		ToggleAutoScale
		ShiftViewPointDown
		DecreaseScale
		ZoomIn = IncreaseScale
		ZoomOut = DecreaseScale
		ScaleUp = ShiftViewPointUp
		ScaleDown = ShiftViewPointDown
	End Enum

	''' <summary>
	''' The values match System.Windows.Forms.BorderStyle (None 0, FixedSingle 1, Fixed3D 2), and
	''' Style relies on this when it casts between the two.
	''' </summary>
	Enum StyleBorder
		None = 0
		Fixedsingle = 1
		Fixed3D = 2
	End Enum

#End Region

#Region "Scale Properties"

	Public Property Style() As StyleBorder
		Get
			' Only imgScale0 is read. The setter keeps all five equal, but the mouse handlers
			' change single borders, and MouseUp sets None whatever Style was.
			Return CType(Me.imgScale0.BorderStyle, StyleBorder)
		End Get
		Set(ByVal value As StyleBorder)
			Me.imgScale0.BorderStyle = CType(value, System.Windows.Forms.BorderStyle)
			Me.imgScale1.BorderStyle = CType(value, System.Windows.Forms.BorderStyle)
			Me.imgScale2.BorderStyle = CType(value, System.Windows.Forms.BorderStyle)
			Me.imgScale3.BorderStyle = CType(value, System.Windows.Forms.BorderStyle)
			Me.imgScale4.BorderStyle = CType(value, System.Windows.Forms.BorderStyle)
		End Set
	End Property

   ''' <summary>
   ''' Whether autoscale is enabled.
   ''' </summary>
   Public Property AutoScale() As Boolean
      Get
         Return Me.autoScaleTrue
      End Get
      Set(ByVal value As Boolean)
         ' ToggleAutoScale runs even when the value is unchanged, so every assignment reloads the
         ' five images. No ScaleAction is raised here; only a click on the middle image raises
         ' one.
         If Me.autoScaleTrue <> value Then
            Me.autoScaleTrue = value
         End If
         ToggleAutoScale()
      End Set
   End Property

   ''' <summary>
   ''' Enable/disable buttons.
   ''' </summary>
   ''' <param name="button">Button</param>
   ''' <returns>Enable/disable buttons.</returns>
   Default Public Property EnableButton(ByVal Button As EGraphScaleAction) As Boolean
      Get
         ' A value outside the five members matches no case, and the getter returns False, the
         ' Boolean default.
         Select Case Button
            Case EGraphScaleAction.IncreaseScale
               Return Me.imgScale0.Visible
            Case EGraphScaleAction.ShiftViewPointUp
               Return Me.imgScale1.Visible
            Case EGraphScaleAction.ToggleAutoScale
               Return Me.imgScale2.Visible
            Case EGraphScaleAction.ShiftViewPointDown
               Return Me.imgScale3.Visible
            Case EGraphScaleAction.DecreaseScale
               Return Me.imgScale4.Visible
         End Select
      End Get
		Set(ByVal value As Boolean)
			' An unmatched value changes no image but still triggers the relayout below.
			Select Case Button
				Case EGraphScaleAction.IncreaseScale
					Me.imgScale0.Visible = value
				Case EGraphScaleAction.ShiftViewPointUp
					Me.imgScale1.Visible = value
				Case EGraphScaleAction.ToggleAutoScale
					Me.imgScale2.Visible = value
				Case EGraphScaleAction.ShiftViewPointDown
					Me.imgScale3.Visible = value
				Case EGraphScaleAction.DecreaseScale
					Me.imgScale4.Visible = value
			End Select


			' The relayout closes the gap a hidden image would leave and resizes the control to
			' match.
			Me.ScaleYView_Resize(Me, New System.EventArgs())
		End Set
   End Property

#End Region

#Region "Form Event"

	''' <summary>
	''' The local Height hides the control's Height property, so bare Height means the running
	''' total, which starts at 0, and Me.Height means the control.
	''' </summary>
	Private Sub ScaleYView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
		Try
			Dim Height As Integer
			'Get the visible imgscale0 to 4
			If Me.imgScale0.Visible = True Then
				imgScale0.Left = 0
				imgScale0.Top = Height
				Height += imgScale0.Height
			End If

			If Me.imgScale1.Visible = True Then
				imgScale1.Left = 0
				imgScale1.Top = Height
				Height += imgScale1.Height
			End If

			If Me.imgScale2.Visible = True Then
				imgScale2.Left = 0
				imgScale2.Top = Height
				Height += imgScale2.Height
			End If

			If Me.imgScale3.Visible = True Then
				imgScale3.Left = 0
				imgScale3.Top = Height
				Height += imgScale3.Height
			End If

			If Me.imgScale4.Visible = True Then
				imgScale4.Left = 0
				imgScale4.Top = Height
				Height += imgScale4.Height
			End If

			'Set the width and Height of scaley view
			Me.Width = imgScale0.Width
			' The width comes from imgScale0 even when it is hidden. Setting Width or Height
			' raises Resize and re-enters this handler, but the second pass gives the same size,
			' so no further event follows.
			Me.Height = Height

		Catch ex As Exception
			' Throw without an argument rethrows with the original stack trace, so this Try adds
			' no handling.
			Throw
		End Try

	End Sub

#End Region

#Region "Private Methods"

	''' <summary>
	''' Handles AutoScale property on previous newly entered value
	''' </summary>
	''' <remarks></remarks>
	Private Sub ToggleAutoScale()
		Try
			' Index i of the chosen list goes to imgScale i, so each list needs at least five
			' images in button order. Indexing past the end of a shorter list throws.
			If Me.autoScaleTrue Then
				Me.imgScale0.Image = ilstAutoScaleYImages.Images(0)
				Me.imgScale1.Image = ilstAutoScaleYImages.Images(1)
				Me.imgScale2.Image = ilstAutoScaleYImages.Images(2)
				Me.imgScale3.Image = ilstAutoScaleYImages.Images(3)
				Me.imgScale4.Image = ilstAutoScaleYImages.Images(4)
			Else
				Me.imgScale0.Image = listManualScaleYImages.Images(0)
				Me.imgScale1.Image = listManualScaleYImages.Images(1)
				Me.imgScale2.Image = listManualScaleYImages.Images(2)
				Me.imgScale3.Image = listManualScaleYImages.Images(3)
				Me.imgScale4.Image = listManualScaleYImages.Images(4)
			End If
		Catch ex As Exception
			Throw
		End Try
	End Sub

#End Region

#Region "Click Events"

	Private Sub imgScale0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale0.Click
		' Every click handler checks the same inProgress flag, so while any ScaleAction is being
		' handled, clicks on all five images are ignored.
		If Not Me.inProgress Then
			Me.inProgress = True
			RaiseEvent ScaleAction(EGraphScaleAction.IncreaseScale)
			Me.inProgress = False
		End If
	End Sub

	Private Sub imgScale1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale1.Click
		If Not Me.inProgress Then
			Me.inProgress = True
			RaiseEvent ScaleAction(EGraphScaleAction.ShiftViewPointUp)
			Me.inProgress = False
		End If
	End Sub

	Private Sub imgScale2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale2.Click
		If Not Me.inProgress Then
			Me.inProgress = True
			' The flag flips and the images swap before the event is raised, so handlers that read
			' AutoScale see the new state.
			Me.autoScaleTrue = Not Me.autoScaleTrue
			Me.ToggleAutoScale()
			RaiseEvent ScaleAction(EGraphScaleAction.ToggleAutoScale)
			Me.inProgress = False
		End If
	End Sub

	Private Sub imgScale3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale3.Click
		If Not Me.inProgress Then
			Me.inProgress = True
			RaiseEvent ScaleAction(EGraphScaleAction.ShiftViewPointDown)
			Me.inProgress = False
		End If
	End Sub

	Private Sub imgScale4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale4.Click
		If Not Me.inProgress Then
			Me.inProgress = True
			RaiseEvent ScaleAction(EGraphScaleAction.DecreaseScale)
			Me.inProgress = False
		End If
	End Sub

#End Region

#Region "DoubleClick Events"

	Private Sub imgScale0_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale0.DoubleClick

		' Forwarding to the click handler makes each press of a double-click count, so a
		' double-click gives two scale steps.
		Me.imgScale0_Click(sender, e)
	End Sub
	Private Sub imgScale1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale1.DoubleClick
		Me.imgScale1_Click(sender, e)
	End Sub
	Private Sub imgScale2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale2.DoubleClick
		Me.imgScale2_Click(sender, e)
	End Sub
	Private Sub imgScale3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale3.DoubleClick
		Me.imgScale3_Click(sender, e)
	End Sub
	Private Sub imgScale4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale4.DoubleClick
		Me.imgScale4_Click(sender, e)
	End Sub

#End Region

#Region "MouseDown Events"

	''' <summary>
	''' MouseDown draws a single border as press feedback, and the matching MouseUp clears it to
	''' None.
	''' </summary>
	Private Sub imgScale0_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale0.MouseDown
		Me.imgScale0.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
	End Sub
	Private Sub imgScale1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale1.MouseDown
		Me.imgScale1.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
	End Sub
	Private Sub imgScale2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale2.MouseDown
		Me.imgScale2.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
	End Sub
	Private Sub imgScale3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale3.MouseDown

		Me.imgScale3.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
	End Sub
	Private Sub imgScale4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale4.MouseDown

		Me.imgScale4.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
	End Sub

#End Region

#Region "Mouse Up Events"

	Private Sub imgScale0_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale0.MouseUp
		Me.imgScale0.BorderStyle = Windows.Forms.BorderStyle.None
	End Sub

	Private Sub imgScale1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale1.MouseUp
		Me.imgScale1.BorderStyle = Windows.Forms.BorderStyle.None
	End Sub

	Private Sub imgScale2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale2.MouseUp
		Me.imgScale2.BorderStyle = Windows.Forms.BorderStyle.None
	End Sub

	Private Sub imgScale3_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale3.MouseUp
		Me.imgScale3.BorderStyle = Windows.Forms.BorderStyle.None
	End Sub

	Private Sub imgScale4_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale4.MouseUp
		Me.imgScale4.BorderStyle = Windows.Forms.BorderStyle.None
	End Sub

#End Region

#Region "CreateExceptionLog"

	''' <summary>
	''' Log the Error for future reference.
	''' </summary>
	''' <param name="text">String to be appended to the Log File.</param>
	''' <param name="exception">StackTrace.</param>
	Public Sub LogError(ByVal text As String, ByVal exception As String)
		Try
			' Text is followed by the current time in the current culture and then the exception
			' string. In VB "\n " is a literal backslash and n, not a line break, so the message
			' stays on one line.
			Common.LogClass.LogMessages(Me, text + Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + exception, Common.EnumMessageType.Error)
		Catch ex As Exception
			' If logging itself fails, the stack trace goes to the Trace listeners and the
			' exception is rethrown to the caller.
			System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
			Throw
		End Try
	End Sub

#End Region

End Class

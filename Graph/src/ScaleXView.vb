' Provides a horizontal strip of five image buttons for changing a graph's X scale: zoom in, shift
' one way, toggle auto scale, shift the other way, and zoom out. A click raises ScaleAction with
' the matching EGraphScaleAction, and the host acts on it; this control does no scaling itself.
' The auto scale flag chooses which of two image lists paints the buttons. The Resize handler
' packs the visible buttons from left to right and shrinks the control to fit them. The shared
' IsScaleMax flag is set by the two zoom buttons and is common to every instance.
Option Explicit On
Option Strict On

Public Class ScaleXView

    ''' <summary>
    ''' Backing field for AutoScale. The toggle button also flips it directly, and ToggleAutoScale
    ''' reads it to pick the image list.
    ''' </summary>
    Private autoScaleTrue As Boolean
    ''' <summary>
    ''' Set around each RaiseEvent so that any click handler entered while a ScaleAction handler is
    ''' still running returns without acting.
    ''' </summary>
    Private inProgress As Boolean

#Region "Events"
    ''' <summary>
    ''' Shared, so every ScaleXView reads and writes one value: zoom-in clears it and zoom-out sets
    ''' it, each before raising its event.
    ''' </summary>
    Private Shared isScaleMaxValue As Boolean
    Public Event ScaleAction(ByVal egsAction As EGraphScaleAction)
#End Region

#Region "Properties"
    Public Shared Property IsScaleMax() As Boolean
        Get
            Return ScaleXView.isScaleMaxValue
        End Get
        Set(ByVal value As Boolean)
            ScaleXView.isScaleMaxValue = value
        End Set
    End Property

    Public Property AutoScale() As Boolean
        Get
            Return autoScaleTrue
        End Get
        Set(ByVal Value As Boolean)
            ' ToggleAutoScale runs on every assignment, even when the value is unchanged, so
            ' setting AutoScale also reloads the button images.
            If autoScaleTrue <> Value Then autoScaleTrue = Value
            ToggleAutoScale()
        End Set
    End Property

    'ver 31115 - cancel excess control
    Public Sub ControlVisible()
        Visible = True
    End Sub

    '-v30902- Hardcoded the rotate border style to fixed single
    '          for this version
    '          All code for rotate border removed
    '-v30902-

    Enum StyleBorder
        ''' <summary>
        ''' Each member equals the matching WinForms BorderStyle value, so the CType conversions in
        ''' Style map one to one.
        ''' </summary>
        None = System.Windows.Forms.BorderStyle.None
        Fixedsingle = System.Windows.Forms.BorderStyle.FixedSingle
        Fixed3D = System.Windows.Forms.BorderStyle.Fixed3D
    End Enum

    Public Property Style() As StyleBorder
        Get
            ' Only the first button is read, while the setter writes all five; the mouse handlers
            ' later overwrite single borders, so this can differ from the last value set.
            Return CType(imgScale0.BorderStyle, StyleBorder)
        End Get
        Set(ByVal Value As StyleBorder)
            imgScale0.BorderStyle = CType(Value, System.Windows.Forms.BorderStyle)
            imgScale1.BorderStyle = CType(Value, System.Windows.Forms.BorderStyle)
            imgScale2.BorderStyle = CType(Value, System.Windows.Forms.BorderStyle)
            imgScale3.BorderStyle = CType(Value, System.Windows.Forms.BorderStyle)
            imgScale4.BorderStyle = CType(Value, System.Windows.Forms.BorderStyle)
        End Set
    End Property

    ''' <summary>
    ''' Indexed by action, so aliases such as ZoomIn or ScaleLeft reach the same buttons. A value
    ''' outside 0 to 4 makes Get return False and Set change nothing but the layout.
    ''' </summary>
    Default Property EnableButton(ByVal Button As EGraphScaleAction) As Boolean
        Get
            Select Case Button
                Case EGraphScaleAction.IncreaseScale
                    Return imgScale0.Visible
                Case EGraphScaleAction.ShiftViewPointUp
                    Return imgScale1.Visible
                Case EGraphScaleAction.ToggleAutoScale
                    Return imgScale2.Visible
                Case EGraphScaleAction.ShiftViewPointDown
                    Return imgScale3.Visible
                Case EGraphScaleAction.DecreaseScale
                    Return imgScale4.Visible
            End Select
        End Get
        Set(ByVal Value As Boolean)
            Select Case Button
                Case EGraphScaleAction.IncreaseScale
                    imgScale0.Visible = Value
                Case EGraphScaleAction.ShiftViewPointUp
                    imgScale1.Visible = Value
                Case EGraphScaleAction.ToggleAutoScale
                    imgScale2.Visible = Value
                Case EGraphScaleAction.ShiftViewPointDown
                    imgScale3.Visible = Value
                Case EGraphScaleAction.DecreaseScale
                    imgScale4.Visible = Value
            End Select
            ' Relayout after any change so a hidden button gives up its space, and the control's
            ' width follows.
            ScaleXView_Resize(Me, New EventArgs)
        End Set
    End Property

#End Region

#Region "Component Handling"

    ''' <summary>
    ''' Values 0 to 4 follow button order imgScale0 to imgScale4 and the image list indexes. The
    ''' four aliases share numbers with the main names, so ZoomIn and IncreaseScale are the same
    ''' value.
    ''' </summary>
    Enum EGraphScaleAction
        IncreaseScale
        ShiftViewPointUp
        ToggleAutoScale
        ShiftViewPointDown
        DecreaseScale
        ZoomIn = IncreaseScale
        ZoomOut = DecreaseScale
        ScaleRight = ShiftViewPointUp
        ScaleLeft = ShiftViewPointDown
    End Enum

    ' resize and shift images. Resize component accordingly
    Private Sub ScaleXView_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Running x offset, starting at 0. For example, with five 20-pixel buttons and the third
        ' hidden, buttons land at 0, 20, 40, 60 and Width becomes 80.
        Dim Left As Long
        Try
            If imgScale0.Visible Then
                imgScale0.Left = CInt(Left)
                imgScale0.Top = 0
                Left += imgScale0.Width
            End If
            If imgScale1.Visible Then
                imgScale1.Left = CInt(Left)
                imgScale1.Top = 0
                Left += imgScale1.Width
            End If
            If imgScale2.Visible Then
                imgScale2.Left = CInt(Left)
                imgScale2.Top = 0
                Left += imgScale2.Width
            End If
            If imgScale3.Visible Then
                imgScale3.Left = CInt(Left)
                imgScale3.Top = 0
                Left += imgScale3.Width
            End If
            If imgScale4.Visible Then
                imgScale4.Left = CInt(Left)
                imgScale4.Top = 0
                Left += imgScale4.Width
            End If
            Width = CInt(Left)
            ' Height always comes from the first button, even when that button is hidden.
            Height = imgScale0.Height
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Applies the image set for the current autoScaleTrue state rather than flipping it. Each list
    ''' needs at least five images, and image i goes to button i.
    ''' </summary>
    Private Sub ToggleAutoScale()
        Try
            If autoScaleTrue Then
                imgScale0.Image = ilstAutoScaleXImages.Images(0)
                imgScale1.Image = ilstAutoScaleXImages.Images(1)
                imgScale2.Image = ilstAutoScaleXImages.Images(2)
                imgScale3.Image = ilstAutoScaleXImages.Images(3)
                imgScale4.Image = ilstAutoScaleXImages.Images(4)
            Else
                imgScale0.Image = listManualScaleXImages.Images(0)
                imgScale1.Image = listManualScaleXImages.Images(1)
                imgScale2.Image = listManualScaleXImages.Images(2)
                imgScale3.Image = listManualScaleXImages.Images(3)
                imgScale4.Image = listManualScaleXImages.Images(4)
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub imgScale0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale0.Click
        If Not inProgress Then
            inProgress = True
            ' Cleared before raising so the ScaleAction handler already sees the zoom-in state.
            IsScaleMax = False
            RaiseEvent ScaleAction(EGraphScaleAction.IncreaseScale)
            inProgress = False
        End If
    End Sub

    Private Sub imgScale1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale1.Click
        If Not inProgress Then
            inProgress = True
            RaiseEvent ScaleAction(EGraphScaleAction.ShiftViewPointUp)
            inProgress = False
        End If
    End Sub

    Private Sub imgScale2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale2.Click
        If Not inProgress Then
            inProgress = True
            ' State and images change before the event, so a handler reading AutoScale gets the
            ' new value.
            autoScaleTrue = Not autoScaleTrue
            ToggleAutoScale()
            RaiseEvent ScaleAction(EGraphScaleAction.ToggleAutoScale)
            inProgress = False
        End If
    End Sub

    Private Sub imgScale3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale3.Click
        If Not inProgress Then
            inProgress = True
            RaiseEvent ScaleAction(EGraphScaleAction.ShiftViewPointDown)
            inProgress = False
        End If
    End Sub

    Private Sub imgScale4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgScale4.Click
        If Not inProgress Then
            inProgress = True
            ' Set before raising, mirroring the zoom-in button, so the handler sees True.
            IsScaleMax = True 'v6109D
            RaiseEvent ScaleAction(EGraphScaleAction.DecreaseScale)
            inProgress = False
        End If
    End Sub

    'handle double clicks here -v30923-
    Private Sub imgScale0_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgScale0.DoubleClick
        ' Under standard WinForms behaviour, the second click of a quick pair arrives as
        ' DoubleClick, not Click. Forwarding it makes a double click perform the action twice.
        imgScale0_Click(sender, e)
    End Sub
    Private Sub imgScale1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgScale1.DoubleClick
        imgScale1_Click(sender, e)
    End Sub
    Private Sub imgScale2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgScale2.DoubleClick
        imgScale2_Click(sender, e)
    End Sub
    Private Sub imgScale3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgScale3.DoubleClick
        imgScale3_Click(sender, e)
    End Sub
    Private Sub imgScale4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgScale4.DoubleClick
        imgScale4_Click(sender, e)
    End Sub

    Private Sub imgScale0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale0.MouseDown
        ' MouseDown draws a border as a pressed look, and MouseUp removes it. Each button's border
        ' therefore ends as None after a click, whatever Style set.
        imgScale0.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub imgScale1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale1.MouseDown
        imgScale1.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub imgScale2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale2.MouseDown
        imgScale2.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub imgScale3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale3.MouseDown
        imgScale3.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Private Sub imgScale4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale4.MouseDown
        imgScale4.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub imgScale0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale0.MouseUp
        ' Resets the pressed look. Because the setting is None rather than the value from Style,
        ' the button goes borderless after release.
        imgScale0.BorderStyle = BorderStyle.None
    End Sub
    Private Sub imgScale1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale1.MouseUp
        imgScale1.BorderStyle = BorderStyle.None
    End Sub
    Private Sub imgScale2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale2.MouseUp
        imgScale2.BorderStyle = BorderStyle.None
    End Sub
    Private Sub imgScale3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale3.MouseUp
        imgScale3.BorderStyle = BorderStyle.None
    End Sub
    Private Sub imgScale4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgScale4.MouseUp
        imgScale4.BorderStyle = BorderStyle.None
    End Sub

    ''' <summary>
    ''' The message is the text followed directly by the current local date and time, in the current
    ''' culture's format. The exception text comes after that.
    ''' </summary>
    Public Sub LogError(ByVal text As String, ByVal exception As String)
        Try
            ' VB strings have no escape sequences, so the backslash and the n are written to the
            ' log as two plain characters.
            Common.LogClass.LogMessages(Me, _
                                        text & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & _
                                                "\n " & exception, Common.EnumMessageType.Appication)
        Catch ex As Exception
            ' If logging itself fails, the stack trace goes to the trace listeners and the
            ' exception is then passed on to the caller.
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

#End Region

End Class

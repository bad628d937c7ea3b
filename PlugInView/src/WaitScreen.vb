' Shows a wait screen that loops a 24-frame animation on Timer1 and counts seconds-style ticks up
' to PlugInConstants.delay on Timer2. The form closes itself once the count reaches delay. Load
' sets the program icon and the first frame.
Imports Common

Public Class WaitScreen

    ''' <summary>
    ''' Index of the next frame to show, kept in 1..24 by the wrap at the start of each tick.
    ''' </summary>
    Public imageCounter As Integer = 1
    ''' <summary>
    ''' Number of Timer2 ticks counted so far, compared against PlugInConstants.delay.
    ''' </summary>
    Public time As Integer = 0

    Private Sub WaitScreen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim resLoc As New DVP_Resources.GResourceLocatorClass
        Me.Icon = Drawing.Icon.FromHandle(resLoc.RES_LoadIcon(DVP_Resources.EIconResourceID__.DVP_RESOURCE_ID_PROGRAM_ICON).Handle)
        pbWait.Image = My.Resources.W1
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' After frame 24 the counter becomes 25, so the next tick resets it to 1 and the sequence
        ' 1..24 repeats.
        If (imageCounter = 25) Then
            imageCounter = 1
        End If

        Select Case imageCounter
            Case 1
                pbWait.Image = My.Resources.w1
            Case 2
                pbWait.Image = My.Resources.w2
            Case 3
                pbWait.Image = My.Resources.w3
            Case 4
                pbWait.Image = My.Resources.w4
            Case 5
                pbWait.Image = My.Resources.w5
            Case 6
                pbWait.Image = My.Resources.w6
            Case 7
                pbWait.Image = My.Resources.w7
            Case 8
                pbWait.Image = My.Resources.w8
            Case 9
                pbWait.Image = My.Resources.w9
            Case 10
                pbWait.Image = My.Resources.w10
            Case 11
                pbWait.Image = My.Resources.w11
            Case 12
                pbWait.Image = My.Resources.w12
            Case 13
                pbWait.Image = My.Resources.w13
            Case 14
                pbWait.Image = My.Resources.w14
            Case 15
                pbWait.Image = My.Resources.w15
            Case 16
                pbWait.Image = My.Resources.w16
            Case 17
                pbWait.Image = My.Resources.w17
            Case 18
                pbWait.Image = My.Resources.w18
            Case 19
                pbWait.Image = My.Resources.w19
            Case 20
                pbWait.Image = My.Resources.w20
            Case 21
                pbWait.Image = My.Resources.w21
            Case 22
                pbWait.Image = My.Resources.w22
            Case 23
                pbWait.Image = My.Resources.w23
            Case 24
                pbWait.Image = My.Resources.w24
        End Select

        imageCounter += 1

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' With delay 3, successive ticks show "1 of 3", "2 of 3" and "3 of 3", and the third tick
        ' also closes. With delay 0, the first tick closes without a label update. A negative
        ' delay never equals time, so the form stays open.
        If (time < PlugInConstants.delay) Then
            time += 1
            lblCounter.Text = time & " of " & PlugInConstants.delay
        End If
        If (time = PlugInConstants.delay) Then
            Me.Close()
        End If
    End Sub


    Private Sub lblPleaseWait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class

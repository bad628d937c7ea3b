' Shows a transient message control centred over a parent form and hides it when its timer ticks
' after the given delay. Show fills the labels, starts the timer and positions the control, and
' tmrMsg_Tick stops the timer and hides it. Any exception in Show is logged through LogError and
' then rethrown.
Imports System.Text
Imports System.Globalization
Imports Common

Public Class NonObtrusiveMsgView

    Public Sub Show(ByVal sMsg As String, ByVal sTitle As String, ByVal iMillisecs As Long, _
                    ByVal frmParent As System.Windows.Forms.Form)
        Try

            Me.lblMsg.Text = sMsg
            Me.lblTitle.Text = " " & sTitle
            Me.Visible = True
            With Me.tmrMsg
                ' CInt throws OverflowException if iMillisecs is outside the Integer range.
                .Interval = CInt(iMillisecs)
                .Enabled = True
            End With

            With Me
                ' Centring uses only the parent's size, e.g. parent width 800 and control width
                ' 200 give Left 300.
                .Left = CInt(frmParent.Width / 2 - .Width / 2)
                .Top = CInt(frmParent.Height / 2 - .Height / 2)
            End With

        Catch ex As GasFlowAnalyzerException

            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw

        Catch ex As System.Runtime.InteropServices.COMException

            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw

        Catch ex As Exception

            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw

        End Try

    End Sub

    Public Sub _Hide()
        Me.Visible = False
    End Sub

    Private Sub tmrMsg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMsg.Tick
        ' Disabling the timer first makes the hide happen once per Show.
        Me.tmrMsg.Enabled = False
        Me._Hide()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub LogError(ByVal text As String, ByVal exception As String)

        Try
            Dim sb As New StringBuilder
            sb.AppendLine(text)
            sb.AppendLine(Date.Now.ToString(CultureInfo.CurrentCulture))
            sb.AppendLine(exception)

            LogClass.LogMessages(Me, sb.ToString, EnumMessageType.Err)

        Catch ex As Exception

            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)

            ' A failure here escapes from Show's Catch block, replacing the exception being
            ' logged.
            Throw
        End Try

    End Sub

End Class

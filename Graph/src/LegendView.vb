Public Class LegendView
    ''' <summary>
    ''' Raised from the checkbox's CheckedChanged, so it fires both when the user toggles the legend
    ''' and when code sets Value to a different state.
    ''' </summary>
    Public Event Clicks()

    Public Property BackColour() As System.Drawing.Color
        Get
            BackColour = BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            BackColor = Value
            ' The key label's background is also written by ForeColour, so it shows whichever of
            ' the two colours was set last.
            lblCaption.BackColor = Value
            lblKey.BackColor = Value
        End Set
    End Property

    Public Property ForeColour() As System.Drawing.Color
        Get
            ForeColour = lblCaption.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            lblCaption.ForeColor = Value
            ' The key label is filled with the foreground colour as its background rather than
            ' being given it as text colour.
            lblKey.BackColor = Value
        End Set
    End Property

    Public Property Caption() As String
        Get
            Caption = lblCaption.Text
        End Get
        Set(ByVal Value As String)
            With lblCaption
                .Text = Value
                ' Runs after the text is assigned, so the control ends at the caption label's
                ' right edge as sized for the new text.
                Me.Width = .Left + .Width
            End With
        End Set
    End Property

    Public Property Value() As Boolean
        Get
            Value = chkCheck.Checked
        End Get
        Set(ByVal Value As Boolean)
            chkCheck.Checked = Value
        End Set
    End Property

    Public Property Visble() As Boolean
        Get
            Visble = Visible
        End Get
        Set(ByVal Value As Boolean)
            Visible = Value
        End Set
    End Property

    Private Sub chkCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCheck.CheckedChanged
        On Error Resume Next
        RaiseEvent Clicks()
    End Sub

    Private Sub lblCaption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCaption.Click
        ' Clicking the caption toggles the checkbox, like clicking the control itself.
        LegendView_Click(sender, e)
    End Sub

    Private Sub LegendView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        On Error Resume Next
        ' Flipping the state here raises CheckedChanged, which in turn raises Clicks.
        If chkCheck.Checked = True Then
            chkCheck.Checked = False
        Else
            chkCheck.Checked = True
        End If

    End Sub

    Private Sub lblKey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblKey.Click
        LegendView_Click(sender, e)
    End Sub

    Private Sub LegendView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' The checkbox gets the background only at load, because the BackColour setter does not
        ' update it.
        chkCheck.BackColor = Me.BackColor
    End Sub
End Class
